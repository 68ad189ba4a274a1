' Draws sewing pattern pieces for baby accessories into the active CAD drawing. It works from the
' global sizes gdAWidth, gdALength, gdAHeight, gdADepth, gdAroundHead and gdADiameter, plus fields
' of udtMeas and udtSetting. Most routines put each piece on its own layer and colour and build
' its outline from straight segments and arcs through shared module-level scratch points. When
' udtSetting.SeamAll is above zero they add seam allowance per layer, then set gsPieceName just
' before each DrawText or AddTextBP label. They finish by calling SeparatePieces with an offset so
' the layers do not overlap. Because the points and lengths are module fields that every routine
' overwrites, a routine may rely only on values it assigned earlier in its own body.
#Region "Option Statements"

Option Explicit On
Option Strict On
Option Infer Off

#End Region

''' <summary>
''' All fields below are module-private and shared by every routine. dpP0 to dpP2 and P0 to P5 are
''' rewritten for nearly every segment, so a drawing call sees only the coordinates set just before
''' it. The one exception is a step that deliberately keeps an earlier value, such as dpP0.Y being
''' lowered by 0.25 to place a second text line under the first.
''' </summary>
Friend Module modInfantAccessories

#Region "Module Level Declarations"

    ' Internal base points
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    ' Public points for locational purposes
    Dim P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d
    ''' <summary>
    ''' P0 to P5 carry computed points from one step to a later one in the same routine. Examples
    ''' are the neck end in Bib1, the arc midpoints in the diaper-shaped back templates, and the leg
    ''' points in Layette.
    ''' </summary>
    Dim P3 As modStructures.Point2d, P4 As modStructures.Point2d, P5 As modStructures.Point2d
    ' Public length variables
    Dim Length1 As Double, Length2 As Double, Length3 As Double, Length4 As Double, Length5 As Double
    ''' <summary>
    ''' FinLength holds a derived length that later geometry is sized from. PortableHighChair and
    ''' BabyChair assign it twice, first for the front piece and then as 0.6 of gdALength for the
    ''' back, so every use refers to the most recent assignment.
    ''' </summary>
    Dim FinLength As Double
    ''' <summary>
    ''' iWidth, iHeight and iDepth are Integers filled only by Layette. Under Option Strict they
    ''' need CInt, which rounds to the nearest whole number, with halves going to the even number.
    ''' Dividing them with / still gives a Double, so iWidth / 3 keeps its fraction.
    ''' </summary>
    Dim iWidth As Integer
    Dim iHeight As Integer
    Dim iDepth As Integer
    ''' <summary>
    ''' LegLength is the straight distance across the Layette leg opening. It is set only in Layette
    ''' and is split into thirds there.
    ''' </summary>
    Dim LegLength As Double

#End Region

#Region "Bib"

    ''' <summary>
    ''' Builds a half bib on layer 100 with centre front at x = gdAWidth/2 and centre back at x = 0.
    ''' It has a neck curve, a short shoulder tab with a seam, a fold line at y = 0 and a lift
    ''' extending gdALength/3 below the fold. Example with gdAWidth 10, gdALength 12, NeckCir 16 and
    ''' SeamAll 0.5: the centre front runs from (5, 8.5) down to (5, 0).
    ''' </summary>
    Friend Sub Bib1()
        '====================
        ' Diaper Bib 
        '====================
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Center Front 1/4 Neck Cir + Seam
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength - (udtMeas.NeckCir / 4) + udtSetting.SeamAll
        dpP1.X = gdAWidth / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)

        ' Front Bodice
        dpP0.X = gdAWidth / 2
        ' This is the front neck curve, from the centre front neck point to the shoulder point
        ' (gdAWidth/2 - NeckCir/4, gdALength). Its middle point sits 0.25 to the left of the start
        ' on the same level. In the example the curve runs from (5, 8) through (4.75, 8) to (1,
        ' 12).
        dpP0.Y = gdALength - (udtMeas.NeckCir / 4)
        dpP1.X = gdAWidth / 2 - 0.25
        dpP1.Y = gdALength - (udtMeas.NeckCir / 4)
        dpP2.X = gdAWidth / 2 - udtMeas.NeckCir / 4
        dpP2.Y = gdALength
        AddArcBP(dpP0, dpP1, dpP2)

        ' Shoulder
        Dim Pa As modStructures.Point2d
        ' Pa is the shoulder point where the front neck curve ended. The next two points lie 0.25
        ' above the top line, at the 0.25 offset and at centre front. LINELENGTH gives each one's
        ' distance from Pa, and that distance goes to LinePt with 45 degrees so P0 and P1 are
        ' built from Pa at that angle.
        Pa.X = gdAWidth / 2 - udtMeas.NeckCir / 4
        Pa.Y = gdALength
        dpP1.X = gdAWidth / 2 - 0.25
        dpP1.Y = gdALength + 0.25
        dpP2.X = gdAWidth / 2
        dpP2.Y = gdALength + 0.25
        Length1 = LINELENGTH(Pa, dpP1)
        ' DEG2RAD converts the 45 degrees because LinePt takes its angle in radians. The same
        ' conversion pattern is applied to both shoulder points.
        LinePt(Pa, dpP1, Length1, DEG2RAD(45), P0)
        Length2 = LINELENGTH(Pa, dpP2)
        LinePt(Pa, dpP2, Length2, DEG2RAD(45), P1)
        AddArcBP(Pa, P0, P1)
        ' Seam
        Locate(P1, Pa, 1 / 2, P2)
        LinePt(P1, P2, 1 / 2, -gdRAngle, P2)
        AddLineBP(P1, P2)

        ' Neck
        dpP1.X = 0
        ' The back neck arc starts at the seam end P2 and finishes on the centre back at y =
        ' gdALength - NeckCir/4, the same height as the front neck point. Its middle point is 0.25
        ' above that end on x = 0.
        dpP1.Y = gdALength - (udtMeas.NeckCir / 4) + 0.25
        dpP2.X = 0
        dpP2.Y = gdALength - (udtMeas.NeckCir / 4)
        AddArcBP(P2, dpP1, dpP2)

        ' Center Back 
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength - (udtMeas.NeckCir / 4)
        ' The centre back runs from the fold line up to the back neck height, 8 in the example, so
        ' it meets the end of the back neck arc.
        AddLineBP(dpP0, dpP1)

        ' Foldline 
        dpP0.X = 0
        ' The fold line at y = 0 spans the half width. DrawMarkings draws it as a marking rather
        ' than a cut edge because the piece is cut on the fold.
        dpP0.Y = 0
        dpP1.X = gdAWidth / 2
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        ' Lift
        dpP0.X = 0
        ' The lift hangs below the fold. It drops gdALength/3 on the centre back, crosses to
        ' centre front and rejoins the fold. In the example it goes down to y = -4 and across to
        ' (5, -4).
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(gdALength / 3)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(gdALength / 3)
        dpP1.X = gdAWidth / 2
        dpP1.Y = -(gdALength / 3)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth / 2
        ' The lower centre front line starts SeamAll below the lift, at (5, -4.5) in the example,
        ' so it spans the seam allowance there. It stops at y = 0, where the upper centre front
        ' line begins.
        dpP0.Y = -(gdALength / 3 + udtSetting.SeamAll)
        dpP1.X = gdAWidth / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        ' Seam allowance is added only when SeamAll is positive. Each routine here keeps this
        ' guard, so a zero or negative SeamAll leaves the bare outline.
        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront, False)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2 / 2
        ' The label is placed at a quarter of gdAWidth, halfway up the neck length. The second
        ' line reuses dpP0 and only lowers Y by 0.25, so it sits directly under the piece name.
        dpP0.Y = gdALength / 2
        gsPieceName = "Bib"
        DrawText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 2 On Fold"
        AddTextBP(dpP0, gsPieceName)
    End Sub

    ''' <summary>
    ''' Draws a full-width bib on layer 100. It has straight sides up to two thirds of gdALength,
    ''' outward curves to points gdAWidth/4 in from each top corner, and a neck scoop between them.
    ''' It adds a text note giving the length of bias tape for the neck and ties.
    ''' </summary>
    Friend Sub Bib2()
        '====================
        ' Double Fold Bias Tape Bib 
        '====================
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' BOTTOM TEMPLATE
        dpP0.X = 0
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = gdALength
        ' P0 and P1 are found gdAWidth/4 from each end of the top line (0 to gdAWidth at y =
        ' gdALength). With gdAWidth 10 and gdALength 12 they are (2.5, 12) and (7.5, 12). Both
        ' side curves end at them and the neck scoop joins them.
        Locate(dpP0, dpP1, gdAWidth / 4, P0)
        Locate(dpP1, dpP0, gdAWidth / 4, P1)
        dpP0.X = 0
        ' The side curves start at y = gdALength - gdALength/3, which is 8 in the example. The
        ' middle point is 0.25 higher on the same vertical edge.
        dpP0.Y = gdALength - (gdALength / 3)
        dpP1.X = 0
        dpP1.Y = gdALength - (gdALength / 3) + 0.25
        AddArcBP(dpP0, dpP1, P0)
        dpP0.X = gdAWidth
        dpP0.Y = gdALength - (gdALength / 3)
        dpP1.X = gdAWidth
        dpP1.Y = gdALength - (gdALength / 3) + 0.25
        AddArcBP(dpP0, dpP1, P1)
        P2.X = gdAWidth / 2
        ' The neck scoop passes through the centre at a depth of NeckCir/4 below the top. With
        ' NeckCir 16 that point is (5, 8), making a curve from (2.5, 12) down through (5, 8) to
        ' (7.5, 12).
        P2.Y = gdALength - (udtMeas.NeckCir / 4)
        AddArcBP(P0, P2, P1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength - (gdALength / 3)
        ' The remaining three straight edges close the outline. The left side runs up to the start
        ' of the left curve, the bottom is at y = 0, and the right side runs up to the start of
        ' the right curve.
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdAWidth
        dpP0.Y = gdALength - (gdALength / 3)
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront, False)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength / 2
        gsPieceName = "Bib"
        DrawText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Double Fold Bias Tape"
        AddTextBP(dpP0, gsPieceName)
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 15 in (38 cm) for Neck and Ties"
        AddTextBP(dpP0, gsPieceName)
    End Sub

#End Region

#Region "Changing Pad"

    ''' <summary>
    ''' Draws two pieces. The back is a gdAWidth by gdAHeight rectangle on layer 100. The pocket
    ''' strip is (gdAWidth + 5) by (gdAHeight - 2) on layer 104, with fold markings, circle markers
    ''' and dashed sloper guides at its thirds. The pocket layer is then shifted below the back.
    ''' </summary>
    Friend Sub TableOrganizer()
        '=========================
        '	Table Organizer
        '=========================
        ' Switch to appropriate layer
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight
        dpP1.X = gdAWidth
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdAHeight
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Circle markers go on the bottom edge at x = 0, gdAWidth/3, two thirds and gdAWidth. With
        ' gdAWidth 30 they fall at 0, 10, 20 and 30.
        dpP0.X = gdAWidth / 3
        dpP0.Y = 0
        CircleMarking(dpP0)
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = 0
        CircleMarking(dpP1)
        dpP1.X = gdAWidth
        dpP1.Y = 0
        CircleMarking(dpP1)
        dpP1.X = 0
        dpP1.Y = 0
        CircleMarking(dpP1)
        ' =================
        ' Top of template
        ' =================
        ' Switch to appropriate layer
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0
        dpP0.Y = 0
        ' The pocket strip is 5 wider and 2 shorter than the back. With gdAWidth 30 and gdAHeight
        ' 12 it is 35 by 10.
        dpP1.X = gdAWidth + 5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdAHeight - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight - 2
        dpP1.X = gdAWidth + 5
        dpP1.Y = gdAHeight - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth + 5
        dpP0.Y = gdAHeight - 2
        dpP1.X = gdAWidth + 5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The fold markings on the pocket fall at x = 1, at a third and two thirds of the strip
        ' width, and at gdAWidth + 4. With the 35-wide strip they are at 1, about 11.667, about
        ' 23.333 and 34.
        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = gdAHeight - 2
        DrawMarkings(dpP0, dpP1)

        CircleMarking(dpP0)

        dpP0.X = (gdAWidth + 5) / 3
        dpP0.Y = 0
        dpP1.X = (gdAWidth + 5) / 3
        dpP1.Y = gdAHeight - 2
        DrawMarkings(dpP0, dpP1)
        CircleMarking(dpP0)
        ' The last two markings are drawn from the top down to y = 0. CircleMarking is therefore
        ' given dpP1 instead of dpP0, so every pocket circle lands on the bottom edge.
        dpP0.X = (gdAWidth + 5) - ((gdAWidth + 5) / 3)
        dpP0.Y = gdAHeight - 2
        dpP1.X = (gdAWidth + 5) - ((gdAWidth + 5) / 3)
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        CircleMarking(dpP1)
        dpP0.X = gdAWidth + 4
        dpP0.Y = gdAHeight - 2
        dpP1.X = gdAWidth + 4
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        CircleMarking(dpP1)

        ' Sloper next line
        gActiveCAD.SetColor(-1, colSloper)
        ' Line type 1 with colSloper draws the guide lines in the sloper style. The guides sit 1
        ' unit either side of each inner third marking: 10.667 and 12.667, then 22.333 and 24.333,
        ' for the 35-wide strip.
        gActiveCAD.SetLineType(-1, 1)
        dpP0.X = ((gdAWidth + 5) / 3) - 1
        dpP0.Y = 0
        dpP1.X = ((gdAWidth + 5) / 3) - 1
        dpP1.Y = gdAHeight - 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = ((gdAWidth + 5) / 3) + 1
        dpP0.Y = 0
        dpP1.X = ((gdAWidth + 5) / 3) + 1
        dpP1.Y = gdAHeight - 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = (gdAWidth + 5) - ((gdAWidth + 5) / 3) - 1
        dpP0.Y = gdAHeight - 2
        dpP1.X = (gdAWidth + 5) - ((gdAWidth + 5) / 3) - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = (gdAWidth + 5) - ((gdAWidth + 5) / 3) + 1
        dpP0.Y = gdAHeight - 2
        dpP1.X = (gdAWidth + 5) - ((gdAWidth + 5) / 3) + 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Colour and line type go back to colUBack and type 0 before seams are added. Otherwise
        ' the seam lines would inherit the sloper style.
        gActiveCAD.SetColor(-1, colUBack)
        gActiveCAD.SetLineType(-1, 0)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(104, colUBack)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Organizer Back - Cut 2"
        DrawText(dpP0, 100)
        dpP0.X = gdAWidth
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Organizer Pockets - Cut 1"
        DrawText(dpP0, 104)
        dpP0.X = 0
        ' The pocket layer is moved down by half of udtMeas.Height, a measurement rather than
        ' gdAHeight, so the gap between the pieces follows that measurement.
        dpP0.Y = -(udtMeas.Height / 2)
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Draws three pieces: a gdAWidth by gdALength pad, a pocket the same width and gdALength/3
    ''' tall, and a fixed 12 by 1 handle. The pocket is then shifted right by gdAWidth + 3 and the
    ''' handle down by 3. With gdAWidth 24 and gdALength 30, the pocket is 24 by 10.
    ''' </summary>
    Friend Sub ChangingPad()
        '=========================
        '	Changing Pad
        '=========================
        ' Switch to appropriate layer
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' =================
        ' Top of Changing Pad
        ' =================
        ' Switch to appropriate layer
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength / 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdALength / 3
        dpP1.X = gdAWidth
        dpP1.Y = gdALength / 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdALength / 3
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' =================
        ' Straps and Tabs
        ' =================
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        ' The handle outline uses fixed numbers, not measurements, so it stays 12 by 1 whatever
        ' sizes are set. Its label is centred at (6, 0.5).
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 6
        dpP0.Y = 0.5
        gsPieceName = "Handle - Cut 2"
        AddTextBP(dpP0, gsPieceName)

        ' Seams are added once per layer, for 100, 104 and 143. Each call passes the same colour
        ' used to draw that layer.
        If udtSetting.SeamAll > 0 Then _
           AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(104, colUBack)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(143, colStraps)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Changing Pad - Cut 2"
        DrawText(dpP0, 100)
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 4
        gsPieceName = "Changing Pad Pocket - Cut 2"
        DrawText(dpP0, 104)
        dpP0.X = gdAWidth + 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = 0
        dpP0.Y = -3
        SeparatePieces(143, dpP0)
    End Sub

#End Region

#Region "Stroller Organizer"

    ''' <summary>
    ''' Draws seven rectangles on separate layers: front/back, side, bottom, pocket, frame and two
    ''' straps. Each is sized from gdAWidth, gdAHeight and gdADepth, or from fixed numbers for the
    ''' straps. Each layer is then shifted by its own offset. With gdAWidth 12, gdAHeight 10 and
    ''' gdADepth 5 the pieces are 12x10, 5x10, 12x5, 24x8 and 7.5x10, plus straps of 12x2 and 15x3.
    ''' </summary>
    Friend Sub StrollerOrganizer()
        ' Organizer Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight
        dpP1.X = gdAWidth
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdAHeight
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Organizer Side
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdADepth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight
        dpP1.X = gdADepth
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdADepth
        dpP0.Y = gdAHeight
        dpP1.X = gdADepth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Organizer Bottom
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdADepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdADepth
        dpP1.X = gdAWidth
        dpP1.Y = gdADepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdADepth
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Organizer Pockets
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = 0
        dpP0.Y = 0
        ' The pocket strip is twice the front width and 2 shorter than the front height.
        dpP1.X = gdAWidth * 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdAHeight - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight - 2
        dpP1.X = gdAWidth * 2
        dpP1.Y = gdAHeight - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth * 2
        dpP0.Y = gdAHeight - 2
        dpP1.X = gdAWidth * 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Organizer frame
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        dpP0.X = 0
        dpP0.Y = 0
        ' The frame piece is 1.5 times gdADepth wide and full gdAHeight tall.
        dpP1.X = gdADepth * 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight
        dpP1.X = gdADepth * 1.5
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdADepth * 1.5
        dpP0.Y = gdAHeight
        dpP1.X = gdADepth * 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' 2in straps with velcro connectors
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        ' Side strap
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = 12
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 2
        dpP1.X = 12
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 6
        dpP0.Y = 0.5
        gsPieceName = "Side Strap - Cut 2"
        AddTextBP(dpP0, gsPieceName)

        ' Top Strap
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 3
        dpP1.X = 15
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 15
        dpP0.Y = 3
        dpP1.X = 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 15
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 6
        dpP0.Y = 0.5
        gsPieceName = "Top Strap - Cut 2"
        AddTextBP(dpP0, gsPieceName)

        ' Seams are added for every one of the seven layers drawn above, each with its drawing
        ' colour.
        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(102, colUSFront)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(108, colLFront)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(104, colUBack)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(105, colUSBack)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(143, colStraps)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(131, colYFront)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Organizer Front/Back - Cut 4"
        DrawText(dpP0, 100)

        dpP0.X = gdAWidth / 4
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Organizer Side - Cut 4"
        DrawText(dpP0, 104)

        dpP0.X = gdAWidth / 2
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Organizer Bottom - Cut 2"
        DrawText(dpP0, 102)

        dpP0.X = gdAWidth
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Organizer Front Pocket - Cut 1"
        DrawText(dpP0, 105)

        dpP0.X = gdAWidth / 4
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Organizer Side Pockets - Cut 2"
        DrawText(dpP0, 108)

        ' The side and bottom layers move right by gdAWidth + 3 and 2 x gdAWidth. The frame goes
        ' right by 2.5 x gdAWidth and down. The lower pieces move down by amounts derived from
        ' udtMeas.Height: Height/1.5 for the frame and pocket, Height - 2 for the side strap, and
        ' Height + 3 for the top strap.
        dpP0.X = gdAWidth + 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = gdAWidth * 2
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

        dpP0.X = gdAWidth * 2.5
        dpP0.Y = -(udtMeas.Height / 1.5)
        SeparatePieces(108, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtMeas.Height / 1.5)
        SeparatePieces(105, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtMeas.Height - 2)
        SeparatePieces(143, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtMeas.Height + 3)
        SeparatePieces(131, dpP0)
    End Sub

#End Region

#Region "Car Seat Cushion"

    ''' <summary>
    ''' Draws three cushion pieces with rounded corners. The front (layer 100) is the full gdAWidth
    ''' by gdALength outline. The top back (layer 102) is gdALength/3 tall and the bottom back
    ''' (layer 105) is gdALength/4 tall below y = 0. Each corner curve runs from a third of the
    ''' width in from the side to a point partway down the side.
    ''' </summary>
    Friend Sub CarSeatCushion()
        ' Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Left side
        dpP0.X = 0
        ' On the front, the straight side edges run from gdALength/8 up to gdALength -
        ' gdALength/6. With gdAWidth 12 and gdALength 24 that is y = 3 to y = 20.
        dpP0.Y = gdALength / 4 / 2
        dpP1.X = 0
        dpP1.Y = gdALength - (gdALength / 3 / 2)
        AddLineBP(dpP0, dpP1)
        'Bottom top left arc
        dpP0.X = gdAWidth / 3
        ' The straight top edge covers the middle third, x = 4 to 8 in the example. The corner
        ' curves take it out to the sides, each with its middle point 0.25 beyond the straight
        ' edge's end on the same line.
        dpP0.Y = gdALength
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = gdALength
        dpP1.X = gdAWidth - ((gdAWidth / 3) - 0.25)
        dpP1.Y = gdALength
        dpP2.X = gdAWidth
        dpP2.Y = gdALength - (gdALength / 3 / 2)
        AddArcBP(dpP0, dpP1, dpP2)
        'Bottom top left arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength
        dpP1.X = (gdAWidth / 3) - 0.25
        dpP1.Y = gdALength
        dpP2.X = 0
        dpP2.Y = (gdALength - (gdALength / 3 / 2))
        AddArcBP(dpP0, dpP1, dpP2)
        'Right side
        dpP0.X = gdAWidth
        dpP0.Y = (gdALength - (gdALength / 3 / 2))
        dpP1.X = gdAWidth
        dpP1.Y = (gdALength / 4 / 2)
        AddLineBP(dpP0, dpP1)
        'Bottom bottom right arc
        dpP0.X = (gdAWidth / 3)
        dpP0.Y = 0
        dpP1.X = (gdAWidth - (gdAWidth / 3))
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Bottom bottom left arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = 0
        dpP1.X = (gdAWidth / 3) - 0.25
        dpP1.Y = 0
        dpP2.X = 0
        dpP2.Y = (gdALength / 4 / 2)
        AddArcBP(dpP0, dpP1, dpP2)
        'Bottom bottom right arc
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = 0
        dpP1.X = gdAWidth - ((gdAWidth / 3) - 0.25)
        dpP1.Y = 0
        dpP2.X = (gdAWidth)
        dpP2.Y = (gdALength / 4 / 2)
        AddArcBP(dpP0, dpP1, dpP2)
        ' Back top
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        'Left side
        dpP0.X = 0
        ' The top back piece has a straight bottom at y = 0, sides up to gdALength/6 (4 in the
        ' example), and a top at gdALength/3 (8) joined by the same kind of corner curves.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = (gdALength / 3 / 2)
        AddLineBP(dpP0, dpP1)
        'Top top left arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = (gdALength / 3)
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = (gdALength / 3)
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = (gdALength / 3)
        dpP1.X = gdAWidth - ((gdAWidth / 3) - 0.25)
        dpP1.Y = (gdALength / 3)
        dpP2.X = gdAWidth
        dpP2.Y = (gdALength / 3 / 2)
        AddArcBP(dpP0, dpP1, dpP2)
        'Top top left arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = (gdALength / 3)
        dpP1.X = (gdAWidth / 3) - 0.25
        dpP1.Y = (gdALength / 3)
        dpP2.X = 0
        dpP2.Y = (gdALength / 3 / 2)
        AddArcBP(dpP0, dpP1, dpP2)
        'Right side
        dpP0.X = gdAWidth
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = (gdALength / 3 / 2)
        AddLineBP(dpP0, dpP1)
        'Top bottom left arc
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Back bottom
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        'Left side
        dpP0.X = 0
        ' The bottom back piece is built downward. Its sides end at -gdALength/8 (-3) and its
        ' lower edge is at -gdALength/4 (-6), so it shares the y = 0 line with the top back before
        ' separation.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = (-(gdALength / 4 / 2))
        AddLineBP(dpP0, dpP1)
        'Top top left arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = (-(gdALength / 4))
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = (-(gdALength / 4))
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = (-(gdALength / 4))
        dpP1.X = gdAWidth - ((gdAWidth / 3) - 0.25)
        dpP1.Y = (-(gdALength / 4))
        dpP2.X = gdAWidth
        dpP2.Y = (-(gdALength / 4 / 2))
        AddArcBP(dpP0, dpP1, dpP2)
        'Top top left arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = (-(gdALength / 4))
        dpP1.X = (gdAWidth / 3) - 0.25
        dpP1.Y = (-(gdALength / 4))
        dpP2.X = 0
        dpP2.Y = (-(gdALength / 4 / 2))
        AddArcBP(dpP0, dpP1, dpP2)
        'Right side
        dpP0.X = gdAWidth
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = (-(gdALength / 4 / 2))
        AddLineBP(dpP0, dpP1)
        'Top bottom left arc
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then _
         AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then _
         AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then _
          AddSeams(105, colUSBack, True)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Cushion Front - Cut 2"
        DrawText(dpP0, 100)

        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 4
        gsPieceName = "Cushion Top Back - Cut 1"
        DrawText(dpP0, 102)

        dpP0.X = gdAWidth / 2
        dpP0.Y = -(gdALength / 8)
        gsPieceName = "Cushion Bottom Back - Cut 1"
        DrawText(dpP0, 105)

        ' Both back layers move right by 1.5 x gdAWidth. They are lifted by different amounts,
        ' gdALength/2 and gdALength/3, so they sit apart from each other.
        dpP0.X = gdAWidth * 1.5
        dpP0.Y = gdALength / 2
        SeparatePieces(102, dpP0)

        dpP0.X = gdAWidth * 1.5
        dpP0.Y = gdALength / 3
        SeparatePieces(105, dpP0)
    End Sub

#End Region

#Region "High Chair Cushion"

    Friend Sub HighChairCushion()
    End Sub

#End Region

#Region "Head Neck Support"

    ''' <summary>
    ''' Draws a rounded cushion outline shaped like the car seat front and measures the part of its
    ''' outline between two circle markers at half height. That total sets the height of a 12-wide
    ''' support strip.
    ''' </summary>
    Friend Sub HeadNeckSupport()
        ' Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Left side
        dpP0.X = 0
        ' The side edges span gdALength/8 to gdALength - gdALength/6, as in CarSeatCushion.
        dpP0.Y = gdALength / 4 / 2
        dpP1.X = 0
        dpP1.Y = gdALength - (gdALength / 3 / 2)
        AddLineBP(dpP0, dpP1)
        'Bottom top left After Circle
        dpP0.X = 0
        ' The circle at (0, gdALength/2) marks where the measured stretch of outline starts.
        ' Length1 is only the part of the side from this marker up to where the top curve begins,
        ' not the whole side.
        dpP0.Y = gdALength / 2
        CircleMarking(dpP0)
        'Bottom top left After Circle Count
        dpP0.X = 0
        dpP0.Y = gdALength / 2
        dpP1.X = 0
        dpP1.Y = (gdALength - (gdALength / 3 / 2))
        ' Length1 is gdALength/3. With gdALength 24 it runs from y = 12 to y = 20, so it is 8.
        Length1 = LINELENGTH(dpP0, dpP1)
        'Bottom Top Bottom
        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)
        ' Length2 is the straight top, gdAWidth/3 long.
        Length2 = LINELENGTH(dpP0, dpP1)
        'Bottom Top Left Curve
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = gdALength
        dpP1.X = gdAWidth - ((gdAWidth / 3) - 0.25)
        dpP1.Y = gdALength
        dpP2.X = gdAWidth
        dpP2.Y = (gdALength - (gdALength / 3 / 2))
        AddArcBP(dpP0, dpP1, dpP2)
        ' Length3 and Length4 are the two top corner curves, measured with LENGTHOFARC using the
        ' same three points that drew them.
        Length3 = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' Bottom top right arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength
        dpP1.X = (gdAWidth / 3) - 0.25
        dpP1.Y = gdALength
        dpP2.X = 0
        dpP2.Y = (gdALength - (gdALength / 3 / 2))
        AddArcBP(dpP0, dpP1, dpP2)
        Length4 = LENGTHOFARC(dpP0, dpP1, dpP2)
        'Right side
        dpP0.X = gdAWidth
        dpP0.Y = (gdALength - (gdALength / 3 / 2))
        dpP1.X = gdAWidth
        dpP1.Y = (gdALength / 4 / 2)
        AddLineBP(dpP0, dpP1)
        'Bottom top right After Circle
        dpP0.X = gdAWidth
        dpP0.Y = gdALength / 2
        CircleMarking(dpP0)
        'Bottom top right After Circle Count
        dpP0.X = gdAWidth
        dpP0.Y = gdALength / 2
        dpP1.X = gdAWidth
        dpP1.Y = (gdALength - (gdALength / 3 / 2))
        ' Length5 mirrors Length1 on the right side, from the right-hand circle marker up to the
        ' curve start.
        Length5 = LINELENGTH(dpP0, dpP1)
        'Bottom bottom left arc
        dpP0.X = (gdAWidth / 3)
        dpP0.Y = 0
        dpP1.X = (gdAWidth - (gdAWidth / 3))
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Bottom bottom right arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = 0
        dpP1.X = (gdAWidth / 3) - 0.25
        dpP1.Y = 0
        dpP2.X = 0
        dpP2.Y = (gdALength / 4 / 2)
        AddArcBP(dpP0, dpP1, dpP2)
        'Bottom bottom left arc
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = 0
        dpP1.X = gdAWidth - ((gdAWidth / 3) - 0.25)
        dpP1.Y = 0
        dpP2.X = (gdAWidth)
        dpP2.Y = (gdALength / 4 / 2)
        AddArcBP(dpP0, dpP1, dpP2)

        'Support 
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        ' FinLength adds up the upper outline from the left marker, over the top, to the right
        ' marker. With gdAWidth 12 and gdALength 24 that is 8 + 4 + 8 plus both curve lengths. The
        ' support strip is FinLength tall and 12 wide, with circle markers at its corners.
        FinLength = Length1 + Length2 + Length3 + Length4 + Length5
        'Left side
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = 12
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = 12
        dpP0.Y = FinLength
        dpP1.X = 12
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(131, colYFront, True)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Cushion - Cut 2"
        DrawText(dpP0, 100)

        dpP0.X = gdAWidth / 4
        dpP0.Y = gdALength / 4
        gsPieceName = "Support - Cut 1"
        DrawText(dpP0, 131)

        dpP0.X = gdAWidth * 1.5
        dpP0.Y = 0
        SeparatePieces(131, dpP0)
    End Sub

#End Region

#Region "Portable High Chair"

    ''' <summary>
    ''' Draws a chair cover front (layer 100) as a gdAWidth by gdALength rectangle with two strap
    ''' channels marked 5 to 6 units in from each side. It also draws a diaper-shaped back (layer
    ''' 104) from 0.6 of gdALength, plus a 2 by 12 strap and a 2 by 15 waist tie. The back, strap
    ''' and tie layers are then shifted apart.
    ''' </summary>
    Friend Sub PortableHighChair()
        ' Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' top template
        FinLength = gdALength
        dpP0.X = 0
        dpP0.Y = FinLength ' <-- Top Template
        dpP1.X = gdAWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        'Left side
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = (FinLength)
        AddLineBP(dpP0, dpP1)

        'Right side
        dpP0.X = (gdAWidth)
        dpP0.Y = (FinLength)
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Bottom bottom right arc
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' big marking 
        dpP0.X = 0 + 5
        ' Each channel is a 1-unit-wide box from 4 to 16 below the top edge. With gdALength 20 and
        ' gdAWidth 14, the boxes span y = 16 down to y = 4 at x = 5 to 6 and x = 8 to 9.
        dpP0.Y = FinLength - 4
        dpP1.X = 0 + 6
        dpP1.Y = FinLength - 4
        DrawMarkings(dpP0, dpP1)

        ' big marking 
        dpP0.X = gdAWidth - 5
        dpP0.Y = FinLength - 4
        dpP1.X = gdAWidth - 6
        dpP1.Y = FinLength - 4
        DrawMarkings(dpP0, dpP1)

        'left side marking 
        dpP0.X = 0 + 5
        dpP0.Y = FinLength - 4
        dpP1.X = 0 + 5
        dpP1.Y = FinLength - 16
        DrawMarkings(dpP0, dpP1)

        ' right side marking 
        dpP0.X = gdAWidth - 6
        dpP0.Y = FinLength - 4
        dpP1.X = gdAWidth - 6
        dpP1.Y = FinLength - 16
        DrawMarkings(dpP0, dpP1)

        ' right side marking 
        dpP0.X = gdAWidth - 5
        dpP0.Y = FinLength - 4
        dpP1.X = gdAWidth - 5
        dpP1.Y = FinLength - 16
        DrawMarkings(dpP0, dpP1)

        'left side marking 
        dpP0.X = 0 + 6
        dpP0.Y = FinLength - 4
        dpP1.X = 0 + 6
        dpP1.Y = FinLength - 16
        DrawMarkings(dpP0, dpP1)

        ' button marking 
        dpP0.X = 0 + 5
        dpP0.Y = FinLength - 16
        dpP1.X = 0 + 6
        dpP1.Y = FinLength - 16
        DrawMarkings(dpP0, dpP1)

        ' buton marking 
        dpP0.X = gdAWidth - 5
        dpP0.Y = FinLength - 16
        dpP1.X = gdAWidth - 6
        dpP1.Y = FinLength - 16
        DrawMarkings(dpP0, dpP1)

        ' Sloper Line
        gActiveCAD.SetColor(-1, colSloper)
        gActiveCAD.SetLineType(-1, 1)
        ' big Sloper Line
        dpP0.X = 0 + 5
        ' Sloper ticks cross each channel at 7, 10 and 13 below the top, splitting the 12-unit
        ' channel into four 3-unit steps.
        dpP0.Y = FinLength - 7
        dpP1.X = 0 + 6
        dpP1.Y = (FinLength - 7)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 + 5
        dpP0.Y = FinLength - 10
        dpP1.X = 0 + 6
        dpP1.Y = (FinLength - 10)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 + 5
        dpP0.Y = FinLength - 13
        dpP1.X = 0 + 6
        dpP1.Y = (FinLength - 13)
        AddLineBP(dpP0, dpP1)

        ' big Sloper Line

        dpP0.X = gdAWidth - 5
        dpP0.Y = FinLength - 7
        dpP1.X = gdAWidth - 6
        dpP1.Y = (FinLength - 7)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth - 5
        dpP0.Y = FinLength - 10
        dpP1.X = gdAWidth - 6
        dpP1.Y = (FinLength - 10)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth - 5
        dpP0.Y = FinLength - 13
        dpP1.X = gdAWidth - 6
        dpP1.Y = (FinLength - 13)
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetColor(-1, colUBack)
        gActiveCAD.SetLineType(-1, 0)

        '=====================================
        '           Back Templates
        '=====================================
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Top Template
        FinLength = gdALength - (gdALength * 0.4)
        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = gdAWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        'Left side
        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = 0
        ' The outer sides drop one sixth of FinLength from the top, to y = 10 in the example. A
        ' straight segment then runs to P0, the midpoint between that side point and (gdAWidth/3,
        ' FinLength/2).
        dpP1.Y = FinLength - (FinLength / 6)
        AddLineBP(dpP0, dpP1)

        'Left side locate & Arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = FinLength / 2
        dpP1.X = 0
        dpP1.Y = FinLength - (FinLength / 6)
        LocateMid(dpP0, dpP1, P0)
        AddLineBP(dpP1, P0)

        'Left side locate & Arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = FinLength / 3
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        ' Length1 is the distance from (1, FinLength/6) to (gdAWidth/3, FinLength/3). P1 is the
        ' point a third of that distance along it, and it is used as the middle point of the curve
        ' from (1, FinLength/6) up to P0.
        Length1 = LINELENGTH(dpP0, dpP1)

        Locate(dpP1, dpP0, Length1 / 3, P1)
        AddArcBP(dpP1, P1, P0)

        'Left side Vertical
        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        AddLineBP(dpP0, dpP1)

        'Right side
        dpP0.X = gdAWidth
        dpP0.Y = FinLength
        dpP1.X = gdAWidth
        dpP1.Y = FinLength - (FinLength / 6)
        AddLineBP(dpP0, dpP1)

        'Right side locate & Arc
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = FinLength / 2
        dpP1.X = gdAWidth
        dpP1.Y = FinLength - (FinLength / 6)
        ' The right side repeats the left construction mirrored about the centre. P3 is the
        ' midpoint and P4 is the curve's middle point, so P0 and P1 stay intact.
        LocateMid(dpP0, dpP1, P3)
        AddLineBP(dpP1, P3)

        'Right side Vertical
        dpP0.X = gdAWidth - 1
        dpP0.Y = FinLength / 6
        dpP1.X = (gdAWidth - 1)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Right side locate & Arc
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = FinLength / 3
        dpP1.X = gdAWidth - 1
        dpP1.Y = FinLength / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Locate(dpP1, dpP0, Length1 / 3, P4)
        AddArcBP(dpP1, P4, P3)

        'Bottom bottom right arc
        dpP0.X = 0 + 1
        dpP0.Y = 0
        dpP1.X = (gdAWidth - 1)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Marking 
        dpP0.X = 0 + 1
        ' A marking 1 above the bottom spans the narrowed width, with a note placed at half height
        ' between it and the bottom edge.
        dpP0.Y = 0 + 1
        dpP1.X = (gdAWidth - 1)
        dpP1.Y = (0 + 1)
        DrawMarkings(dpP0, dpP1)
        dpP0.X = gdAWidth / 2
        dpP0.Y = 0.5
        AddTextBP(dpP0, "Attach Waist Tie Here")

        ' Straps with velcro connectors
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 12
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 12
        dpP1.X = 2
        dpP1.Y = 12
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 12
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' DrawRotatedText is given the layer and the point (1, 5), inside the 2-wide strap. It
        ' reads the gsPieceName set just before it.
        dpP0.X = 1
        dpP0.Y = 5
        gsPieceName = "Adjustable Straps - Cut 2"
        DrawRotatedText(143, dpP0)

        'Under Seat Cushion
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 15
        AddLineBP(dpP0, dpP1)

        ' The fold marking across the tie's top is extended by SeamAll on both sides, so it
        ' reaches the seam allowance edges. The tie's left, right and bottom are drawn as cut
        ' lines.
        dpP0.X = 0 - udtSetting.SeamAll
        dpP0.Y = 15
        dpP1.X = 2 + udtSetting.SeamAll
        dpP1.Y = 15
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 15
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = 5
        gsPieceName = "Waist Tie - Cut 2 On Fold"
        DrawRotatedText(102, dpP0)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(102, colUSFront)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(104, colUBack)
        If udtSetting.SeamAll > 0 Then _
          AddSeams(143, colStraps)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Chair Top - Cut 2"
        DrawText(dpP0, 100)

        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Chair Bottom - Cut 2"
        DrawText(dpP0, 104)

        ' Back goes to the right of the front by gdAWidth + 6; the strap and tie go 6 and 12 to
        ' the left of the origin.
        dpP0.X = gdAWidth + 6
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -6
        dpP0.Y = 0
        SeparatePieces(143, dpP0)

        dpP0.X = -12
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
    End Sub

#End Region

#Region "Baby Chair"

    ''' <summary>
    ''' Draws a front band (layer 100) and the same diaper-shaped back (layer 104) as
    ''' PortableHighChair. The band is a rectangle 2 wider than gdAWidth on each side, spanning from
    ''' 0.6 x FinLength up to FinLength + 6, with FinLength = gdALength + 20. Only the back layer
    ''' gets a label and is shifted.
    ''' </summary>
    Friend Sub BabyChair()
        ' Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' top template
        FinLength = gdALength + 20
        ' With gdALength 10, FinLength is 30. The band then runs from y = 18 to y = 36 between x =
        ' -2 and gdAWidth + 2. Fold markings cross it at y = 33 and y = 30.
        dpP0.X = 0 - 2
        dpP0.Y = FinLength + 6   ' <-- Top Template
        dpP1.X = gdAWidth + 2
        dpP1.Y = FinLength + 6
        AddLineBP(dpP0, dpP1)

        ' big marking 
        dpP0.X = 0 - 2
        dpP0.Y = FinLength + 3
        dpP1.X = gdAWidth + 2
        dpP1.Y = FinLength + 3
        DrawMarkings(dpP0, dpP1)

        ' small marking 
        dpP0.X = 0 - 2
        dpP0.Y = FinLength
        dpP1.X = gdAWidth + 2
        dpP1.Y = FinLength
        DrawMarkings(dpP0, dpP1)

        'right waist marking
        dpP0.X = gdAWidth
        ' Vertical markings at x = 0 and x = gdAWidth sit 2 inside the cut sides, along the full
        ' band height.
        dpP0.Y = FinLength + 6
        dpP1.X = gdAWidth
        dpP1.Y = FinLength * 0.6
        DrawMarkings(dpP0, dpP1)

        'right side
        dpP0.X = (gdAWidth + 2)
        dpP0.Y = FinLength + 6
        dpP1.X = gdAWidth + 2
        dpP1.Y = (FinLength * 0.6)
        AddLineBP(dpP0, dpP1)

        'left waist marking
        dpP0.X = 0
        dpP0.Y = FinLength * 0.6
        dpP1.X = 0
        dpP1.Y = FinLength + 6
        DrawMarkings(dpP0, dpP1)

        'left side
        dpP0.X = 0 - 2
        dpP0.Y = FinLength * 0.6
        dpP1.X = 0 - 2
        dpP1.Y = FinLength + 6
        AddLineBP(dpP0, dpP1)

        'bottom
        dpP0.X = 0 - 2
        dpP0.Y = (FinLength * 0.6)
        dpP1.X = gdAWidth + 2
        dpP1.Y = (FinLength * 0.6)
        AddLineBP(dpP0, dpP1)

        '=====================================
        '           Back Templates
        '=====================================
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Top Template
        FinLength = gdALength - (gdALength * 0.4)
        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = gdAWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        'Left side
        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = 0
        dpP1.Y = FinLength - (FinLength / 6)
        AddLineBP(dpP0, dpP1)

        'Left side locate & Arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = FinLength / 2
        dpP1.X = 0
        dpP1.Y = FinLength - (FinLength / 6)
        LocateMid(dpP0, dpP1, P0)
        AddLineBP(dpP1, P0)

        'Left side locate & Arc
        dpP0.X = gdAWidth / 3
        dpP0.Y = FinLength / 3
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        Length1 = LINELENGTH(dpP0, dpP1)

        Locate(dpP1, dpP0, Length1 / 3, P1)
        AddArcBP(dpP1, P1, P0)

        'Left side Vertical
        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        AddLineBP(dpP0, dpP1)

        'Right side
        dpP0.X = gdAWidth
        dpP0.Y = FinLength
        dpP1.X = gdAWidth
        dpP1.Y = FinLength - (FinLength / 6)
        AddLineBP(dpP0, dpP1)

        'Right side locate & Arc
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = FinLength / 2
        dpP1.X = gdAWidth
        dpP1.Y = FinLength - (FinLength / 6)
        LocateMid(dpP0, dpP1, P3)
        AddLineBP(dpP1, P3)

        'Right side Vertical
        dpP0.X = gdAWidth - 1
        dpP0.Y = FinLength / 6
        dpP1.X = (gdAWidth - 1)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Right side locate & Arc
        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = FinLength / 3
        dpP1.X = gdAWidth - 1
        dpP1.Y = FinLength / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Locate(dpP1, dpP0, Length1 / 3, P4)
        AddArcBP(dpP1, P4, P3)

        'Bottom bottom right arc
        dpP0.X = 0 + 1
        dpP0.Y = 0
        dpP1.X = (gdAWidth - 1)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then _
           AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then _
           AddSeams(104, colUBack)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Diaper - Cut 2"
        DrawText(dpP0, 104)

        'Separate 104
        dpP0.X = gdAWidth + 6
        ' The back is shifted right by gdAWidth + 6 and up by gdALength.
        dpP0.Y = gdALength
        SeparatePieces(104, dpP0)
    End Sub

#End Region

#Region "Crib Sheet"

    ''' <summary>
    ''' Draws one crib sheet piece cut on a fold at y = 0. It is gdAWidth + 2 x gdADepth wide and
    ''' gdALength/2 tall, with a gdADepth square left open at each top corner for the mattress
    ''' sides. With gdAWidth 28, gdALength 52 and gdADepth 6 the total width is 40, the sides reach
    ''' y = 26, and the top edge at y = 32 runs from x = 6 to 34.
    ''' </summary>
    Friend Sub CribSheet()
        '===============================
        'Crib Sheet
        '===============================
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Bottom Line
        dpP0.X = -udtSetting.SeamAll
        dpP0.Y = 0
        dpP1.X = gdAWidth + gdADepth * 2 + udtSetting.SeamAll
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1) ' <-- Bottom Template

        dpP0.X = dpP1.X / 2
        dpP0.Y = 0.375
        AddTextBP(dpP0, "Foldline")

        '	Left Side
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength / 2
        AddLineBP(dpP0, dpP1)
        '	Start Top Template
        dpP0.X = gdADepth
        ' gdAWidth + gdADepth * 2 - gdADepth simplifies to gdAWidth + gdADepth, the inner edge of
        ' the right corner square. (gdALength/2) + gdADepth - gdADepth simplifies to gdALength/2,
        ' the bottom of each corner square.
        dpP0.Y = (gdALength / 2) + gdADepth
        dpP1.X = (gdAWidth + gdADepth * 2 - gdADepth)
        dpP1.Y = (gdALength / 2) + gdADepth
        AddLineBP(dpP0, dpP1)
        '	Left Side Marking
        dpP0.X = gdADepth
        dpP0.Y = (gdALength / 2) + gdADepth
        dpP1.X = gdADepth
        dpP1.Y = (gdALength / 2) + gdADepth - gdADepth
        AddLineBP(dpP0, dpP1)
        '	Bottom Marking
        dpP0.X = 0
        dpP0.Y = (gdALength / 2) + gdADepth - gdADepth
        dpP1.X = gdADepth
        dpP1.Y = (gdALength / 2) + gdADepth - gdADepth
        AddLineBP(dpP0, dpP1)
        '	Right Side Marking
        dpP0.X = (gdAWidth + gdADepth * 2)
        dpP0.Y = (gdALength / 2)
        dpP1.X = (gdAWidth + gdADepth * 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '	Right Side Crib Ref
        dpP0.X = (gdAWidth + gdADepth * 2 - gdADepth)
        dpP0.Y = (gdALength / 2) + gdADepth
        dpP1.X = (gdAWidth + gdADepth * 2 - gdADepth)
        dpP1.Y = (gdALength / 2) + gdADepth - gdADepth
        AddLineBP(dpP0, dpP1)
        '	Right Ref Marking Of Crib Ref
        dpP0.X = (gdAWidth + gdADepth * 2)
        dpP0.Y = (gdALength / 2) + gdADepth - gdADepth
        dpP1.X = (gdAWidth + gdADepth * 2 - gdADepth)
        dpP1.Y = (gdALength / 2) + gdADepth - gdADepth
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        ' The label sits at half the full piece height, (gdALength/2 + gdADepth)/2, which is 16 in
        ' the example.
        dpP0.Y = ((gdALength / 2) + gdADepth) / 2
        gsPieceName = "Crib Sheet - Cut 1 on Fold"
        DrawText(dpP0, 100)
    End Sub

#End Region

#Region "Car Seat Cover"

    ''' <summary>
    ''' Draws a half car seat cover (layer 100) and a rectangular face cover (layer 102). The cover
    ''' is gdAWidth/2 + gdADepth wide with gdADepth square notches at its lower and upper left
    ''' corners. Its right edge is split by an inward curve gdADiameter tall, a third of the way
    ''' down. The face cover is (gdAWidth - 3) by (gdADiameter + 5).
    ''' </summary>
    Friend Sub CarSeatCover()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        '	Bottom is 1 D from left
        dpP0.X = gdADepth
        dpP0.Y = 0
        dpP1.X = (gdAWidth / 2 + gdADepth)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '	Bottom from 0 is 1 D
        dpP0.X = 0
        dpP0.Y = gdADepth
        dpP1.X = 0
        dpP1.Y = gdALength + gdADepth
        AddLineBP(dpP0, dpP1)
        '	Start Top Template
        dpP0.X = gdADepth
        dpP0.Y = gdALength + (gdADepth * 2)
        dpP1.X = (gdAWidth / 2 + gdADepth)
        dpP1.Y = gdALength + (gdADepth * 2)
        AddLineBP(dpP0, dpP1)
        '	Left Side
        dpP0.X = gdADepth
        dpP0.Y = gdALength + gdADepth
        dpP1.X = gdADepth
        dpP1.Y = gdALength + (gdADepth * 2)
        AddLineBP(dpP0, dpP1)
        '	Bottom
        dpP0.X = 0
        dpP0.Y = gdALength + gdADepth
        dpP1.X = gdADepth
        dpP1.Y = gdALength + gdADepth
        AddLineBP(dpP0, dpP1)
        ' Left Side
        dpP0.X = 0
        dpP0.Y = gdADepth
        dpP1.X = gdADepth
        dpP1.Y = gdADepth
        AddLineBP(dpP0, dpP1)
        '	Top
        dpP0.X = (gdADepth)
        dpP0.Y = (gdADepth)
        dpP1.X = gdADepth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' start up curve before right
        dpP0.X = (gdAWidth / 2 + gdADepth)
        dpP0.Y = gdALength + (gdADepth * 2)
        dpP1.X = (gdAWidth / 2 + gdADepth)
        dpP1.Y = 0
        ' Length1 is the full height of the right edge, gdALength + 2 x gdADepth. With gdAWidth
        ' 20, gdALength 30, gdADepth 3 and gdADiameter 4, Length1 is 36 and the edge is at x = 13.
        Length1 = LINELENGTH(dpP0, dpP1)
        dpP0.X = (gdAWidth / 2 + gdADepth)
        ' The curve starts Length1/3 below the top (y = 24 in the example). It passes through a
        ' point gdADiameter/2 inward and lower, (11, 22), and ends gdADiameter lower at (13, 20).
        ' Straight pieces above and below complete the edge.
        dpP0.Y = gdALength + (gdADepth * 2) - (Length1 / 3)
        dpP1.X = (gdAWidth / 2 + gdADepth) - (gdADiameter / 2)
        dpP1.Y = gdALength + (gdADepth * 2) - (Length1 / 3) - gdADiameter / 2
        dpP2.X = (gdAWidth / 2 + gdADepth)
        dpP2.Y = gdALength + (gdADepth * 2) - (Length1 / 3) - gdADiameter
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = (gdAWidth / 2 + gdADepth)
        dpP0.Y = gdALength + (gdADepth * 2)
        dpP1.X = (gdAWidth / 2 + gdADepth)
        dpP1.Y = gdALength + (gdADepth * 2) - (Length1 / 3)
        AddLineBP(dpP0, dpP1)
        '	Left line down after circle
        dpP0.X = (gdAWidth / 2 + gdADepth)
        dpP0.Y = gdALength + (gdADepth * 2) - (Length1 / 3) - gdADiameter
        dpP1.X = gdAWidth / 2 + gdADepth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' =================
        '	Back Templates
        ' =================
        ' Start with draw the main paper
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth - 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '	Bottom Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdADiameter + 5
        AddLineBP(dpP0, dpP1)
        '	Top Line
        dpP0.X = 0
        dpP0.Y = gdADiameter + 5
        dpP1.X = (gdAWidth - 3)
        dpP1.Y = gdADiameter + 5
        AddLineBP(dpP0, dpP1)
        '	Right Side
        dpP0.X = (gdAWidth - 3)
        dpP0.Y = gdADiameter + 5
        dpP1.X = (gdAWidth - 3)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(102, colUSFront)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength / 2
        gsPieceName = "Car Seat Cover - Cut Two"
        DrawText(dpP0, 100)

        dpP0.X = gdAWidth / 3
        dpP0.Y = gdADiameter / 2
        gsPieceName = "Face Cover - Cut Two"
        DrawText(dpP0, 102)

        ' The face cover moves right by gdAWidth/2 + gdADepth + 3, which is 3 past the cover's
        ' right edge.
        dpP0.X = (gdAWidth / 2 + gdADepth + 3)
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
    End Sub

#End Region

#Region "Sling"

    ''' <summary>
    ''' Draws a single rectangle gdAWidth/2 wide and gdALength tall, with seam allowance and a
    ''' label.
    ''' </summary>
    Friend Sub Sling()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (gdAWidth / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdALength
        dpP1.X = (gdAWidth / 2)
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        dpP0.X = (gdAWidth / 2)
        dpP0.Y = gdALength
        dpP1.X = (gdAWidth / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then _
           AddSeams(100, colUFront)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Sling"
        DrawText(dpP0, 100)
    End Sub

#End Region

#Region "TEMPLATES DO NOT DELETE"

    ''' <summary>
    ''' Draws a plain gdAWidth by gdALength rectangle on layer 100 with seams and a label. It shows
    ''' the four-edge outline, seam and label order that the rectangular pieces above follow.
    ''' </summary>
    Friend Sub TempCode()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Bib"
        DrawText(dpP0, 100)
    End Sub

#End Region

#Region "Nursing Pillow"

    ''' <summary>
    ''' Draws a pillow outline: three straight sides and a right edge broken by an inward curve.
    ''' Length1 is gdALength/4, so the curve's ends sit Length1/3 (gdALength/12) from the top and
    ''' bottom. With gdALength 24 the straight right pieces cover y = 24 to 22 and 2 to 0, and the
    ''' curve runs from (gdAWidth, 22) through (gdAWidth - 2, 20) to (gdAWidth, 2).
    ''' </summary>
    Friend Sub NursingPillow()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Radii is a local 4, and half of it sets how far the curve's middle point sits inward and
        ' below its start.
        Dim Radii As Double = 4
        dpP0.X = 0
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (gdAWidth)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)

        Length1 = gdALength / 4
        dpP0.X = gdAWidth
        dpP0.Y = gdALength - (Length1 / 3)
        dpP1.X = gdAWidth - (Radii / 2)
        dpP1.Y = gdALength - (Length1 / 3) - (Radii / 2)
        dpP2.X = gdAWidth
        dpP2.Y = (Length1 / 3)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = gdAWidth
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = (gdALength) - (Length1 / 3)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = (Length1 / 3)
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Nursing Pillow"
        DrawText(dpP0, 100)
    End Sub

#End Region

#Region "Layette"

    ''' <summary>
    ''' Draws a swaddling piece from three measurements turned into whole numbers. The centre panel
    ''' has two side leg flaps and a curved bottom edge, then a top pocket that reuses the bottom
    ''' curve, a side pocket and a bottom pocket. Each sits on its own layer and is moved apart at
    ''' the end. The points P0, P1 and P2 found in step 1 are reused unchanged in step 2, so the two
    ''' steps must stay in this order.
    ''' </summary>
    Friend Sub Layette()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Current width measurment top of law
        iHeight = CInt(udtMeas.Height)
        ' iWidth adds twice gdShWrist, half of udtMeas.ChestCir and 8, then rounds. iDepth is a
        ' third of the rounded height, rounded again. With Height 24 and iWidth 30 this gives
        ' iHeight 24, iDepth 8 and a centre panel 10 wide.
        iWidth = CInt((gdShWrist * 2) + (udtMeas.ChestCir / 2) + 8)
        iDepth = CInt(iHeight / 3)
        ' ============
        ' STEP 1
        ' ============
        ' Bottom - third of width from left going right
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (iWidth / 3)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Left side - depth of template on left going up
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = iDepth
        AddLineBP(dpP0, dpP1)
        ' right side - depth of template on right going up
        dpP0.X = (iWidth / 3)
        dpP0.Y = 0
        dpP1.X = (iWidth / 3)
        dpP1.Y = iDepth
        AddLineBP(dpP0, dpP1)
        ' Back top of left leg 
        dpP0.X = 0
        ' The left flap spans x = -iDepth to 0 and y = iDepth to iHeight/2 + iDepth/2. In the
        ' example that is x = -8 to 0 and y = 8 to 16. The right flap mirrors it beyond x =
        ' iWidth/3.
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = -(iDepth)
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        AddLineBP(dpP0, dpP1)
        ' back side going down
        dpP0.X = -(iDepth)
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = -(iDepth)
        dpP1.Y = (iDepth)
        AddLineBP(dpP0, dpP1)
        'front side going left
        dpP0.X = 0
        dpP0.Y = iDepth
        dpP1.X = -(iDepth)
        dpP1.Y = iDepth
        AddLineBP(dpP0, dpP1)
        'back top of right leg
        dpP0.X = (iWidth / 3)
        dpP0.Y = ((iHeight / 2) + (iDepth / 2))
        dpP1.X = (iWidth / 3) + (iDepth)
        dpP1.Y = ((iHeight / 2) + (iDepth / 2))
        AddLineBP(dpP0, dpP1)
        'back side going down
        dpP0.X = (iWidth / 3) + (iDepth)
        dpP0.Y = ((iHeight / 2) + (iDepth / 2))
        dpP1.X = (iWidth / 3) + (iDepth)
        dpP1.Y = iDepth
        AddLineBP(dpP0, dpP1)
        'front side going left
        dpP0.X = (iWidth / 3)
        dpP0.Y = (iDepth)
        dpP1.X = (iWidth / 3) + (iDepth)
        dpP1.Y = iDepth
        AddLineBP(dpP0, dpP1)
        'Bottom 
        dpP0.X = 0
        ' This line is only a reference at y = iDepth + iHeight/2 + iDepth/2, 24 in the example.
        ' P0 and P1 are a third of its length in from each end, at x of about 3.333 and 6.667, and
        ' P2 is its midpoint at x = 5.
        dpP0.Y = (iDepth + (iHeight / 2) + (iDepth / 2))
        dpP1.X = (iWidth / 3)
        dpP1.Y = (iDepth + (iHeight / 2) + (iDepth / 2))
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength / 3, P0)
        Locate(dpP1, dpP0, LegLength / 3, P1)
        LocateMid(dpP0, dpP1, P2)
        dpP1.X = 0
        dpP1.Y = ((iHeight / 2) + (iDepth / 2))
        ' P0 and P1 are each moved 1 unit toward the top corner of their flap at (0, 16) or (10,
        ' 16). Short lines join them to those corners, and the arc through P2 closes the bottom.
        Locate(P0, dpP1, 1, P0)
        AddLineBP(P0, dpP1)
        dpP1.X = (iWidth / 3)
        dpP1.Y = ((iHeight / 2) + (iDepth / 2))
        Locate(P1, dpP1, 1, P1)
        AddLineBP(P1, dpP1)
        AddArcBP(P0, P2, P1)
        ' Print piece name and number to cut
        dpP0.X = 5
        dpP0.Y = (iHeight / 2)
        gsPieceName = "Swaddling - Cut 2"
        DrawText(dpP0, 100)
        '==============
        'Step 2
        '==============
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'Bottom Edge 
        dpP1.X = 0
        dpP1.Y = ((iHeight / 2) + (iDepth / 2))
        ' P3 and P4 are 1 unit from each flap corner toward the already moved P0 and P1. The
        ' pocket edge is P0 to P3, P1 to P4, the same arc through P2, and a shallow arc from P3 to
        ' P4 whose middle point is 0.25 right and 0.05 up from P3.
        Locate(dpP1, P0, 1, P3)
        AddLineBP(P0, P3)
        dpP1.X = (iWidth / 3)
        dpP1.Y = ((iHeight / 2) + (iDepth / 2))
        Locate(dpP1, P1, 1, P4)
        AddLineBP(P1, P4)
        AddArcBP(P0, P2, P1)
        dpP1.X = P3.X + 0.25
        dpP1.Y = P3.Y + 0.05
        AddArcBP(P3, dpP1, P4)
        ' Print piece name and number to cut
        dpP0.X = 8
        dpP0.Y = iHeight - 5
        gsPieceName = "Top Pocket - Cut 1"
        DrawText(dpP0, 104)

        ' ==================
        ' Lining Structure
        ' ==================
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The side pocket copies the left flap but its inner edge is at x = -1 instead of 0,
        ' making it 1 narrower.
        dpP0.X = -1
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = -(iDepth)
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(iDepth)
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = -(iDepth)
        dpP1.Y = (iDepth)
        AddLineBP(dpP0, dpP1)
        dpP0.X = -1
        dpP0.Y = (iDepth)
        dpP1.X = -(iDepth)
        dpP1.Y = (iDepth)
        AddLineBP(dpP0, dpP1)
        dpP0.X = -1
        dpP0.Y = (iDepth)
        dpP1.X = -1
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        AddLineBP(dpP0, dpP1)
        ' Print piece name and number to cut
        dpP0.X = -(iDepth / 2)
        dpP0.Y = (iHeight / 2)
        gsPieceName = "Side Pockets - Cut 2"
        DrawText(dpP0, 105)

        ' ==================
        ' Bottom Pocket
        ' ==================
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' Bottom - third of width from left going right
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (iWidth / 3)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Left side - depth of template on left going up
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' The bottom pocket is the centre panel width and 3 taller than iDepth, 11 in the example.
        dpP1.Y = (iDepth + 3)
        AddLineBP(dpP0, dpP1)
        ' right side - depth of template on right going up
        dpP0.X = (iWidth / 3)
        dpP0.Y = 0
        dpP1.X = (iWidth / 3)
        dpP1.Y = (iDepth + 3)
        AddLineBP(dpP0, dpP1)
        'Top side
        dpP0.X = (iWidth / 3)
        dpP0.Y = (iDepth + 3)
        dpP1.X = 0
        dpP1.Y = (iDepth + 3)
        AddLineBP(dpP0, dpP1)
        ' Print piece name and number to cut
        dpP0.X = 5
        dpP0.Y = 3
        gsPieceName = "Bottom Pocket - Cut 1"
        DrawText(dpP0, 102)

        If udtSetting.SeamAll > 0 Then _
           AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then _
          AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(105, colUSBack)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(102, colUSFront)

        ' ============================
        ' Create the pieces
        ' ============================
        dpP0.X = (iHeight / 2) + ((iDepth / 2) * 3)
        dpP0.Y = 2
        SeparatePieces(104, dpP0)

        dpP0.X = (iHeight / 2) + ((iDepth / 2) * 6)
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        dpP0.X = (iHeight / 2) + ((iDepth / 2) * 3)
        dpP0.Y = -7
        SeparatePieces(102, dpP0)
    End Sub

#End Region

#Region "Diaper Stacker"

    ''' <summary>
    ''' Draws a gdAWidth by gdADepth base, a body (gdAWidth + gdADepth) wide and gdAHeight - 9 tall
    ''' cut on a fold at x = 0, and a 9-tall top with rounded upper corners. Filled circle and
    ''' rectangle markers show where the edges meet. With gdAWidth 12, gdADepth 6 and gdAHeight 24,
    ''' the body is 18 by 15.
    ''' </summary>
    Friend Sub DiaperStacker()
        ' wDouble is the body width, the base width plus its depth.
        Dim wDouble As Double = gdAWidth + gdADepth
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Marking
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = gdADepth
        AddLineBP(dpP0, dpP1)

        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        ' Marking
        dpP0.X = 0
        dpP0.Y = gdADepth
        dpP1.X = gdAWidth
        dpP1.Y = gdADepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdADepth
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        dpP0.X = gdAWidth / 2
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        ' ====================
        ' StackerSide Template
        ' ====================
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Draw a line to cut paper down
        dpP0.X = 0
        ' The centre back line on the fold is extended by SeamAll at both ends so it spans the
        ' allowance. The body's other three edges are drawn as cut lines.
        dpP0.Y = 0 - udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = (gdAHeight - 9) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1) 'cut black aid

        ' Marking
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = wDouble
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight - 9
        dpP1.X = wDouble
        dpP1.Y = gdAHeight - 9
        AddLineBP(dpP0, dpP1)

        dpP0.X = wDouble
        dpP0.Y = gdAHeight - 9
        dpP1.X = wDouble
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        FilledRectangleMarking(dpP1)

        RectangleMarking(dpP0)
        ' ====================
        ' Sloper Line
        ' ====================
        gActiveCAD.SetColor(-1, colSloper)
        gActiveCAD.SetLineType(-1, 1)

        ' The dashed sloper guides sit at gdAWidth/2 and at wDouble - gdAWidth/2, which equals
        ' gdADepth + gdAWidth/2. In the example they are at x = 6 and x = 12, exactly gdADepth
        ' apart. Filled circles at their feet mark the stitching rows.
        dpP0.X = gdAWidth / 2
        dpP0.Y = 0
        dpP1.X = gdAWidth / 2
        dpP1.Y = gdAHeight - 9
        AddLineBP(dpP0, dpP1)

        dpP0.X = wDouble - gdAWidth / 2
        dpP0.Y = 0
        dpP1.X = wDouble - gdAWidth / 2
        dpP1.Y = gdAHeight - 9
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetColor(-1, colUBack)
        gActiveCAD.SetLineType(-1, 0)

        ' 1 ROW OF STITCHS TO JOIN CP TO SIDE DEPTH
        ' ROW 1
        dpP0.X = gdAWidth / 2
        dpP0.Y = 0
        FilledCircleMarking(dpP0)

        ' ROW 2
        dpP0.X = wDouble - gdAWidth / 2
        dpP0.Y = 0
        FilledCircleMarking(dpP0)


        ' ====================
        ' BOTTOM
        ' ====================
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' The top piece has straight sides from y = 0 to 4.5 and a straight top over the middle
        ' third at y = 9. Its corner curves have middle points 0.25 beyond the top line's ends,
        ' the same construction as the cushion pieces.
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)


        dpP0.X = gdAWidth / 3
        dpP0.Y = 9
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = 9
        AddLineBP(dpP0, dpP1)


        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = 9
        dpP1.X = gdAWidth - ((gdAWidth / 3) - 0.25)
        dpP1.Y = 9
        dpP2.X = gdAWidth
        dpP2.Y = 4.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = gdAWidth / 3
        dpP0.Y = 9
        dpP1.X = (gdAWidth / 3) - 0.25
        dpP1.Y = 9
        dpP2.X = 0
        dpP2.Y = 4.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = gdAWidth
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdAWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'Bottom Marking

        dpP0.X = gdAWidth / 2
        dpP0.Y = 0
        RectangleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(102, colUSFront)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(104, colUBack)


        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdADepth / 2
        gsPieceName = "Stacker Base - Cut 1"
        DrawText(dpP0, 100)

        dpP0.X = gdAWidth
        dpP0.Y = gdAHeight / 2
        gsPieceName = "Stacker Body - Cut 1 on Fold"
        DrawText(dpP0, 104)

        dpP0.X = gdAWidth / 2
        dpP0.Y = 4.5
        gsPieceName = "Stacker Top - Cut 2"
        DrawText(dpP0, 102)

        ' The body layer is moved right by a fixed 20 rather than by a measurement. The top layer
        ' is lifted by 1.5 x gdADepth.
        dpP0.X = 20
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = 0
        dpP0.Y = gdADepth * 1.5
        SeparatePieces(102, dpP0)
    End Sub

#End Region

#Region "Diaper"

    ''' <summary>
    ''' Draws a diaper outline on layer 100 and a soaker pad rectangle on layer 102. The outline is
    ''' the leg-cut shape also used for the chair back templates, here scaled by the full gdALength,
    ''' with circle markers at each leg curve point. AddSeams is never called here, which matches
    ''' the printed note that the edges are serged instead.
    ''' </summary>
    Friend Sub Diaper()
        '=========================
        '	Diaper
        '=========================
        ' top guide
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Marking Front Top, goes to the right
        dpP0.X = 0
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = gdALength
        AddLineBP(dpP0, dpP1)
        ' Corresponding Back Top
        dpP0.X = gdAWidth / 4
        ' The elastic marking runs across the middle half of the width, 1 below the top edge. The
        ' word Elastic is centred 0.375 below it; dpP0.Y keeps the marking's Y before being
        ' lowered.
        dpP0.Y = gdALength - 1
        dpP1.X = gdAWidth - (gdAWidth / 4)
        dpP1.Y = gdALength - 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = gdAWidth / 2
        dpP0.Y = dpP0.Y - 0.375
        AddTextBP(dpP0, "Elastic")

        dpP0.X = 0
        dpP0.Y = gdALength
        dpP1.X = 0
        dpP1.Y = gdALength - (gdALength / 6)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength / 2
        dpP1.X = 0
        dpP1.Y = gdALength - (gdALength / 6)
        ' P0, P1, P3 and P4 are the same construction points as in PortableHighChair, scaled by
        ' gdALength. Here each is also marked with a circle on the pattern.
        LocateMid(dpP0, dpP1, P0)
        AddLineBP(dpP1, P0)
        CircleMarking(P0)

        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength / 3
        dpP1.X = 1
        dpP1.Y = gdALength / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Locate(dpP1, dpP0, Length1 / 3, P1)
        AddArcBP(dpP1, P1, P0)
        CircleMarking(P1)

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = gdALength / 6
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth
        dpP0.Y = gdALength
        dpP1.X = gdAWidth
        dpP1.Y = gdALength - (gdALength / 6)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = gdALength / 2
        dpP1.X = gdAWidth
        dpP1.Y = gdALength - (gdALength / 6)
        LocateMid(dpP0, dpP1, P3)
        AddLineBP(dpP1, P3)

        CircleMarking(P3)

        dpP0.X = gdAWidth - 1
        dpP0.Y = gdALength / 6
        dpP1.X = gdAWidth - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = gdALength / 3
        dpP1.X = gdAWidth - 1
        dpP1.Y = gdALength / 6
        Length1 = LINELENGTH(dpP0, dpP1)

        Locate(dpP1, dpP0, Length1 / 3, P4)
        AddArcBP(dpP1, P4, P3)
        CircleMarking(P4)

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = gdAWidth - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'backside
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' The soaker pad covers the middle third of the width and runs from 1 above the bottom to
        ' 1 below the top. With gdAWidth 15 and gdALength 18 it spans x = 5 to 10 and y = 1 to 17.
        dpP0.X = gdAWidth / 3
        dpP0.Y = 1
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength - 1
        dpP1.X = gdAWidth / 3
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth - (gdAWidth / 3)
        dpP0.Y = gdALength - 1
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdAWidth / 3
        dpP0.Y = gdALength - 1
        dpP1.X = gdAWidth - (gdAWidth / 3)
        dpP1.Y = gdALength - 1
        AddLineBP(dpP0, dpP1)

        ' Print piece name and number to cut
        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Diaper - Cut 2"
        DrawText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "No Seams - Serge All Edges"
        AddTextBP(dpP0, gsPieceName)

        dpP0.X = gdAWidth / 2
        dpP0.Y = gdALength / 2
        gsPieceName = "Soaker Pad"
        DrawText(dpP0, 102)

        dpP0.X = gdAWidth
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
    End Sub

#End Region

#Region "Diaper Cover"

    Friend Sub DiaperCover()

    End Sub

#End Region

#Region "Sunbonnet"

    ''' <summary>
    ''' Draws a half-ring brim, a band and a round crown, all sized from gdAroundHead. radBrim is
    ''' gdAroundHead divided by 2π, so a circle of that radius has a circumference of gdAroundHead.
    ''' Any exception during drawing is passed to GeneralError with this method's name instead of
    ''' being thrown to the caller.
    ''' </summary>
    Friend Sub SunHat()
        '=================================
        '	Sunbonnet
        '=================================
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Dim radBrim As Double, radCircle As Double = gdAroundHead
            ' With gdAroundHead about 18.85, radBrim is about 3.
            radBrim = radCircle / (2 * Math.PI)
            ' =========================================================
            ' Draw in the top of brim before does anything else
            ' =========================================================
            dpP0.X = gdADepth - radBrim
            dpP0.Y = gdADepth
            dpP1.X = gdADepth
            dpP1.Y = gdADepth - radBrim
            dpP2.X = gdADepth + radBrim
            dpP2.Y = gdADepth
            AddArcBP(dpP0, dpP1, dpP2)
            Length1 = LENGTHOFARC(dpP0, dpP1, dpP2)
            LocatePtArc(dpP0, dpP1, dpP2, Length1 / 2, P0)

            ' Draw in top brim marking and marking on bottom
            ' ==============================================
            ' Draw the left side of brim
            dpP0.X = 0 - radBrim
            dpP0.Y = gdADepth
            dpP1.X = gdADepth - radBrim
            dpP1.Y = gdADepth
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP1)
            FilledCircleMarking(dpP0)


            dpP0.X = gdADepth + radBrim
            dpP0.Y = gdADepth
            dpP1.X = gdADepth + radBrim + gdADepth
            dpP1.Y = gdADepth
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP0)
            FilledCircleMarking(dpP1)

            ' Draw the foldline at the top of the brim
            ' ========================================
            dpP0.X = 0 - radBrim
            ' These three points lie radBrim + gdADepth from (gdADepth, gdADepth), so the outer
            ' edge is concentric with the inner one and the brim is gdADepth wide all round.
            dpP0.Y = gdADepth
            dpP1.X = gdADepth
            dpP1.Y = 0 - radBrim
            dpP2.X = (gdADepth + radBrim + gdADepth)
            dpP2.Y = gdADepth
            AddArcBP(dpP0, dpP1, dpP2)
            ' Draw the foldline at the top of the brim
            ' ========================================
            DrawCF(P0, dpP1)

            'Left Right
            ' =================
            dpP0.X = (gdADepth + 4)
            dpP0.Y = (gdADepth - radBrim / 2)
            gsPieceName = "Sun Hat Brim - Cut 2"
            DrawText(dpP0, 100)

            ' Draw in the band
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            ' The band is gdAroundHead long and gdAHeight tall, with a centre front at half its
            ' length.
            dpP0.X = gdAroundHead / 2
            dpP0.Y = gdAHeight
            dpP1.X = gdAroundHead / 2
            dpP1.Y = 0
            DrawCF(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = gdAHeight
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP1)
            FilledRectangleMarking(dpP0)

            dpP0.X = 0
            dpP0.Y = gdAHeight
            dpP1.X = gdAroundHead
            dpP1.Y = gdAHeight
            AddLineBP(dpP0, dpP1)


            dpP0.X = gdAroundHead
            dpP0.Y = gdAHeight
            dpP1.X = gdAroundHead
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP0)
            FilledRectangleMarking(dpP1)

            dpP0.X = gdAroundHead
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)


            dpP0.X = gdAroundHead / 2
            dpP0.Y = gdAHeight / 2
            gsPieceName = "Sun Hat Band - Cut 1"
            DrawText(dpP0, 101)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' Draw the crown
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = radBrim
            ' The crown is a circle of radius radBrim. Layer 102 is not passed to AddSeams, so
            ' when SeamAll is positive the allowance is drawn directly as a second circle SeamAll
            ' larger.
            AddCircleBP(dpP0, dpP1)
            FilledRectangleMarking(dpP1)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = (radBrim + udtSetting.SeamAll)
                AddCircleBP(dpP0, dpP1)
            End If

            dpP0.X = -(radBrim / 2)
            dpP0.Y = 2
            gsPieceName = "Sun Hat Crown - Cut 1"
            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then _
                AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then _
                AddSeams(101, colUCFront, True)

            ' Separate the pieces
            dpP0.X = 0
            ' The band is lifted by twice gdAHeight and the brim moved right by half of
            ' gdAroundHead. The crown stays at the origin.
            dpP0.Y = gdAHeight * 2
            SeparatePieces(101, dpP0)

            dpP0.X = gdAroundHead / 2
            dpP0.Y = 0
            SeparatePieces(100, dpP0)

        Catch ex As Exception
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(methodName, ex)

        End Try
    End Sub

#End Region

#Region "Bonnet"

    ''' <summary>
    ''' Draws a bonnet front from a curved top edge and two slanted sides. It then measures that
    ''' outline into FinLength and draws a back panel FinLength + 2 wide, whose top is a raised
    ''' curve. The front lengths must be measured before the back is built, because the back's width
    ''' comes from them.
    ''' </summary>
    Friend Sub Bonnet()
        '====================
        ' Bonnet
        '====================
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Step 1: Get our curved line for the front
        dpP0.X = 0
        dpP0.Y = gdAHeight
        dpP1.X = gdAWidth
        dpP1.Y = gdAHeight
        ' P0 is the middle of the top line at (gdAWidth/2, gdAHeight). P4 and P5 are bottom
        ' corners set 0.25 in from each side.
        LocateMid(dpP0, dpP1, P0)
        dpP0.X = 0
        dpP0.Y = gdAHeight
        P4.X = 0.25
        P4.Y = 0
        ' P1 and P2 are 2 units down each slanted side from the top corners toward P4 and P5. The
        ' top arc runs P1 through P0 to P2.
        Locate(dpP0, P4, 2, P1)

        dpP0.X = gdAWidth
        dpP0.Y = gdAHeight
        P5.X = gdAWidth - 0.25
        P5.Y = 0
        Locate(dpP0, P5, 2, P2)

        AddArcBP(P1, P0, P2)

        Length1 = LENGTHOFARC(P1, P0, P2)
        'Line P4 to P5
        AddLineBP(P4, P5)

        AddLineBP(P1, P4)
        Length2 = LINELENGTH(P1, P4)
        'line P2 to P5
        AddLineBP(P2, P5)
        Length3 = LINELENGTH(P2, P5)
        ' FinLength is the arc length plus both side lengths, so the back's straight edge matches
        ' the seam it joins to.
        FinLength = Length1 + Length2 + Length3

        ' ====================
        ' Back Feather 1-5/8"radar
        ' ====================
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = -1
        ' The reference line sits at 1.5 x gdADepth and runs from x = -1 to FinLength + 1. P0 and
        ' P1 lie an eighth of its length in from each end.
        dpP0.Y = gdADepth + (gdADepth / 2)
        dpP1.X = FinLength + 1
        dpP1.Y = gdADepth + (gdADepth / 2)
        Length1 = LINELENGTH(dpP0, dpP1)
        ' Length2 is (gdADepth/2 + 0.5)/1.5. With gdADepth 4 it is about 1.667.
        Length2 = ((gdADepth / 2) + 1 / 2) / 1.5
        Locate(dpP0, dpP1, Length1 / 8, P0)

        Locate(dpP1, dpP0, Length1 / 8, P1)
        ' P2 is taken as the midpoint before P0 and P1 are lowered by Length2, so the top curve
        ' peaks at the full reference height. With gdADepth 4 and FinLength 20, P0 and P1 drop to
        ' about y = 4.33 at x = 1.75 and 18.25, while P2 stays at (10, 6).
        LocateMid(P0, P1, P2)
        P0.Y = P0.Y - Length2
        P1.Y = P1.Y - Length2
        AddArcBP(P0, P2, P1)


        ' Bottom Template Start Left curve
        dpP0.X = -1
        ' Short curves rise from (-1, gdADepth) and (FinLength + 1, gdADepth) to the lowered P0
        ' and P1. Their middle points sit 0.25 inward on the same level.
        dpP0.Y = gdADepth
        dpP1.X = (-1 + 1 / 4)
        dpP1.Y = gdADepth
        AddArcBP(dpP0, dpP1, P0)
        ' Bottom Template Right curve
        dpP0.X = (FinLength + 1)
        dpP0.Y = gdADepth
        dpP1.X = (FinLength + 3 / 4)
        dpP1.Y = gdADepth
        AddArcBP(dpP0, dpP1, P1)
        ' Bottom Template Souse Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (-1)
        dpP1.Y = gdADepth
        AddLineBP(dpP0, dpP1)
        ' Bottom Template souse Line
        dpP0.X = (FinLength + 1)
        dpP0.Y = gdADepth
        dpP1.X = FinLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Bottom Template Straight
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (FinLength)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Marking
        dpP0.X = (gdAWidth / 3)
        dpP0.Y = 0 + 2
        gsPieceName = "Bonnet Back - Cut Two"
        DrawText(dpP0, 104)

        ' Marking
        dpP0.X = (gdAWidth / 2)
        dpP0.Y = 0 + 2
        gsPieceName = "Bonnet - Cut 2"
        DrawText(dpP0, 100)

        dpP0.X = gdAWidth / 2
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 2 Ribbon Ties - 12in (30cm)"
        AddTextBP(dpP0, gsPieceName)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(104, colUBack, True)

        ' Pieces
        dpP0.X = gdAWidth * 2
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
    End Sub

#End Region

#Region "Winter Hat"

    ''' <summary>
    ''' Draws a half hat cut on a fold at x = wHalf, plus a half band with a shaped lower edge below
    ''' y = 0. wHalf is half of gdAroundHead less 1, and hAll is the full gdAroundHead. With
    ''' gdAroundHead 16, wHalf is 7 and hAll 16.
    ''' </summary>
    Friend Sub WinterHat()
        '====================
        ' Winter Hat
        '====================
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Dim wHalf As Double = (gdAroundHead / 2) - 1, hAll As Double = gdAroundHead

        ' Draw the band
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = wHalf
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = wHalf
        ' The fold marking is extended SeamAll above the top and below the bottom so it spans the
        ' allowance.
        dpP0.Y = hAll + udtSetting.SeamAll
        dpP1.X = wHalf
        dpP1.Y = 0 - udtSetting.SeamAll
        DrawMarkings(dpP0, dpP1)

        ' Draw the brim
        dpP0.X = wHalf
        dpP0.Y = hAll
        ' The top edge runs 1.5 in from the fold, then a straight slope runs down to a third of
        ' the height on the left side. In the example that is from (5.5, 16) to (0, about 5.33).
        dpP1.X = wHalf - 1.5
        dpP1.Y = hAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = wHalf - 1.5
        dpP0.Y = hAll
        dpP1.X = 0
        dpP1.Y = hAll / 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = (hAll / 3)
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 2
        gsPieceName = "Hat"
        AddTextBP(dpP0, gsPieceName)

        gsPieceName = "Cut 1 on Fold"
        dpP0.Y = dpP0.Y - 0.375
        AddTextBP(dpP0, gsPieceName)

        gsPieceName = "Foldline"
        dpP0.X = wHalf - 1
        dpP0.Y = hAll / 2
        AddTextBP(dpP0, gsPieceName)

        ' Draw the hat band
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = wHalf
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = wHalf
        dpP0.Y = 0 + udtSetting.SeamAll
        dpP1.X = wHalf
        dpP1.Y = 0 - (1 + udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(1)
        AddLineBP(dpP0, dpP1)

        ' The band's lower corners are P0 and P1 at depth gdADepth below 0. Their X positions are
        ' wHalf - (wHalf/3 + 0.5) and wHalf/3 - 0.5, about 4.17 and 1.83 with wHalf 7. Curves
        ' whose middle points are 0.25 above each corner join them up to the 1-unit side drops.
        P0.X = wHalf - ((wHalf / 3) + 0.5)
        P0.Y = -(gdADepth)
        dpP0.X = wHalf
        dpP0.Y = -(1)
        dpP1.X = P0.X
        dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, dpP0)

        P1.X = (wHalf / 3) - 0.5
        P1.Y = -(gdADepth)
        dpP0.X = 0
        dpP0.Y = -(1)
        dpP1.X = P1.X
        dpP1.Y = P1.Y + 0.25
        AddArcBP(P1, dpP1, dpP0)
        AddLineBP(P0, P1)

        dpP0.X = (wHalf / 3)
        dpP0.Y = -(1)
        gsPieceName = "Hat Band"
        AddTextBP(dpP0, gsPieceName)

        gsPieceName = "Cut 2 on Fold"
        dpP0.Y = dpP0.Y - 0.375
        AddTextBP(dpP0, gsPieceName)

        gsPieceName = "Foldline"
        dpP0.X = wHalf - 1
        dpP0.Y = -(0.5)
        AddTextBP(dpP0, gsPieceName)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then _
            AddSeams(104, colUBack, True)

        dpP0.X = wHalf + 3
        dpP0.Y = 5
        SeparatePieces(104, dpP0)
    End Sub

#End Region

#Region "Blanket Wrap"

    ''' <summary>
    ''' Draws half a blanket wrap on layer 100, cut on a fold at x = gdAWidth/2. It has a straight
    ''' top, a long curve from the top left corner down to (gdAWidth/2 - 1, 0), and a short slant
    ''' back up to the fold. A marking is placed a quarter of the way along the curve from its
    ''' bottom end.
    ''' </summary>
    Friend Sub BlanketWrap()
        '===================
        ' BLANKET WRAP
        '===================
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = gdAHeight
        dpP1.X = (gdAWidth / 2)
        dpP1.Y = gdAHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = (gdAWidth / 2)
        ' The centre front runs from SeamAll above the top down to gdAHeight/4 - 2 x SeamAll. With
        ' gdAHeight 30 and SeamAll 0.5 that is y = 30.5 to 6.5.
        dpP0.Y = gdAHeight + udtSetting.SeamAll
        dpP1.X = (gdAWidth / 2)
        dpP1.Y = (gdAHeight / 4) - (udtSetting.SeamAll * 2)
        DrawCF(dpP0, dpP1)

        dpP0.X = (gdAWidth / 2 - 1)
        dpP0.Y = 0
        dpP1.X = (gdAWidth / 2)
        dpP1.Y = (gdAHeight / 4)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdAHeight
        dpP1.X = 0
        dpP1.Y = (gdAHeight - 0.25)
        dpP2.X = (gdAWidth / 2 - 1)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        Length1 = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' The arc's points are passed in reverse order, from the bottom end up, so P0 is a quarter
        ' of the arc length from (gdAWidth/2 - 1, 0). The marking then runs from gdAHeight/3 above
        ' P0 down to P0. dpP0 is overwritten only after the arc length and P0 have been taken from
        ' it.
        LocatePtArc(dpP2, dpP1, dpP0, Length1 / 4, P0)
        dpP0.X = P0.X
        dpP0.Y = P0.Y + (gdAHeight / 3)
        DrawMarkings(dpP0, P0)

        gsPieceName = "Blanket Wrap - Cut 2 on Fold"
        dpP0.X = (gdAWidth) / 3
        dpP0.Y = (gdAHeight) / 3
        DrawText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then _
            AddSeams(100, colUFront, True)
    End Sub

#End Region

End Module
