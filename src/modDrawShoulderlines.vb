' Draws the front and back shoulder lines of a garment pattern onto the active CAD drawing. The
' construction for each line is chosen from the style record's neckline, dart and placket fields,
' the measurement and setting records, and the body side being drawn. Points are built with
' Locate, LocateMid and LinePt, and segments are emitted with AddLineBP along with placket, ease,
' rectangle and circle markings. The routines share the module's scratch points and LegLength, and
' a call overwrites them. They also pass the shoulder length through the global gdFShLth: front
' routines set it in most branches, and back routines read it to size or ease the back, so the
' back uses whatever value the last front call left. Several routines take points ByRef and move
' them, so the caller's neck or shoulder point can differ after the call.
Option Strict Off
Option Explicit On

Module modDrawShoulderlines
    ''' <summary>
    ''' Scratch points: depending on the routine, dpP0 holds the anchor for the pleat label, or dpP0
    ''' and dpP1 are the two reference points for the back scoop angle.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Scratch length with several uses: a segment length handed to Locate or LinePt, or, in the
    ''' placket routines, the back shoulder length that is compared with gdFShLth to decide on ease
    ''' markings.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Scratch construction points shared across routines. Their values persist between calls, and
    ''' each branch assigns the ones it reads before drawing with them.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    ''' <summary>
    ''' NeckPt is ByRef. The right side of a V neck or pleated neckline replaces it with the draped
    ''' neck point, and the pleat branches also add 3 to its Y, so the caller sees both moves.
    ''' Off-the-shoulder and strapless V necklines draw nothing and leave gdFShLth as it was.
    ''' </summary>
    Friend Sub DrawFrontShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To add the front shoulder line to the pattern
        '
        ' RETURNS:   None
        '
        '***************************************************************************************

        Select Case udtStyle.FNeckline
            Case eNeckline.OffTheShoulderStyle

                'Draw nothing.

            Case eNeckline.VNeckCF

                ' Only the right front recomputes the draped neck point. The left front draws from
                ' the NeckPt it is given and does not update gdFShLth, so the value from the last
                ' call that set it stays.
                Select Case giFBodySide
                    Case eSIDE.FrontRight
                        ' Locate starts from ShoulderPt toward the draped neck point, using half
                        ' of udtMeas.ShLth (5 for a ShLth of 10). The result is written back into
                        ' the global gdpDrapedFNeckPt, so every later reader of that global sees
                        ' the moved point.
                        Call Locate(ShoulderPt, gdpDrapedFNeckPt, udtMeas.ShLth / 2.0#, gdpDrapedFNeckPt)
                        NeckPt.X = gdpDrapedFNeckPt.X 'Saves the shoulder neckline point to calculate shou3lder dart
                        NeckPt.Y = gdpDrapedFNeckPt.Y 'Saves the shoulder neckline point to calculate shou3lder dart
                        Call AddLineBP(NeckPt, ShoulderPt)
                        gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)  'Set the display shoulder length

                    Case eSIDE.FrontLeft

                        Call AddLineBP(NeckPt, ShoulderPt)

                End Select

            Case eNeckline.FPleatsFoldUP

                Select Case giFBodySide

                    Case eSIDE.FrontRight

                        ' Same draped neck point as the V neck branch. The pleat construction
                        ' below then works on the resulting neck-to-shoulder segment.
                        Call Locate(ShoulderPt, gdpDrapedFNeckPt, udtMeas.ShLth / 2.0#, gdpDrapedFNeckPt)
                        NeckPt.X = gdpDrapedFNeckPt.X 'Saves the shoulder neckline point to calculate shou3lder dart
                        NeckPt.Y = gdpDrapedFNeckPt.Y 'Saves the shoulder neckline point to calculate shou3lder dart

                        ' Split the shoulder into thirds: P0 is one third in from the shoulder and
                        ' P2 one third in from the neck. A shoulder 6 long gives P0 at 2 from the
                        ' shoulder and P2 at 2 from the neck, leaving the middle third between
                        ' them.
                        LegLength = LINELENGTH(NeckPt, ShoulderPt)
                        Call Locate(ShoulderPt, NeckPt, LegLength / 3.0#, P0)
                        Call Locate(NeckPt, ShoulderPt, LegLength / 3.0#, P2)
                        ' The line becomes a stepped path: ShoulderPt to P0 on the original line,
                        ' a 1.5 step in Y to P1, then P1 to P2 offset by 1.5. After that comes
                        ' another 1.5 step to P3, and P3 to NeckPt offset by 3. A rectangle marks
                        ' P0 and P1, and circles mark P2 and P3.
                        Call AddLineBP(ShoulderPt, P0)
                        Call RectangleMarking(P0)
                        P1.X = P0.X
                        P1.Y = P0.Y + 1.5#

                        ' P2 is shifted after Locate so it sits on the same 1.5 offset as P1.
                        P2.Y = P2.Y + 1.5#
                        Call RectangleMarking(P1)

                        ' LegLength is recomputed because P1 and P2 were both moved off the
                        ' shoulder line. The doubled length is passed to Locate measured from P2,
                        ' and the result replaces P1 before the middle piece is drawn.
                        LegLength = LINELENGTH(P1, P2)
                        Call Locate(P2, P1, LegLength * 2, P1)
                        Call AddLineBP(P1, P2)
                        Call CircleMarking(P2)
                        P3.X = P2.X
                        P3.Y = P2.Y + 1.5

                        ' NeckPt is ByRef, so this offset of 3 (two 1.5 steps) is still in the
                        ' caller's point after the call returns.
                        NeckPt.Y = NeckPt.Y + 3

                        Call CircleMarking(P3)
                        LegLength = LINELENGTH(P3, NeckPt)
                        Call Locate(NeckPt, P3, LegLength * 2, P3)

                        Call AddLineBP(P3, NeckPt)

                        Call AddLineBP(P1, P0)
                        Call AddLineBP(P2, P3)
                        ' The display length uses the draped neck point, which the +3 offset did
                        ' not touch, so the pleat steps do not change gdFShLth.
                        gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)  'Set the display shoulder length
                        ' The label anchor is 0.5 further in X than P0 and is drawn at angle 0.
                        ' gsPieceName is a global, so the label text stays in it after the call.
                        dpP0.X = P0.X + 0.5
                        dpP0.Y = P0.Y
                        gsPieceName = "Pleats Fold Up"
                        Call DrawTextToAngle(dpP0, 0)

                    ' The left side repeats the pleat steps on the NeckPt passed in. It does not
                    ' move the draped neck point, update gdFShLth or draw the label.
                    Case eSIDE.FrontLeft
                        LegLength = LINELENGTH(NeckPt, ShoulderPt)
                        Call Locate(ShoulderPt, NeckPt, LegLength / 3.0#, P0)
                        Call Locate(NeckPt, ShoulderPt, LegLength / 3.0#, P2)
                        Call AddLineBP(ShoulderPt, P0)
                        Call RectangleMarking(P0)
                        P1.X = P0.X
                        P1.Y = P0.Y + 1.5

                        P2.Y = P2.Y + 1.5
                        Call RectangleMarking(P1)

                        LegLength = LINELENGTH(P1, P2)
                        Call Locate(P2, P1, LegLength * 2, P1)
                        Call AddLineBP(P1, P2)
                        Call CircleMarking(P2)
                        P3.X = P2.X
                        P3.Y = P2.Y + 1.5

                        NeckPt.Y = NeckPt.Y + 3

                        Call CircleMarking(P3)
                        LegLength = LINELENGTH(P3, NeckPt)
                        Call Locate(NeckPt, P3, LegLength * 2, P3)

                        Call AddLineBP(P3, NeckPt)

                        Call AddLineBP(P1, P0)
                        Call AddLineBP(P2, P3)

                End Select

            Case eNeckline.StrapLess_V_Neckline

                'Draw nothing. 

            Case eNeckline.Scoop_Round_Neckline
                ' The scoop neckline ignores NeckPt and draws from the global draped neck point.
                Call AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)  'Set the display shoulder length

            Case Else

                Select Case udtStyle.FDarts

                    ' With multiple darts the line is drawn as two pieces, leaving the gap between
                    ' ShoulderRight and ShoulderLeft open. The display length counts only the two
                    ' pieces: 2.5 plus 2.0 gives 4.5 whatever the gap is.
                    Case 4  'MULTIPLE DART
                        Call AddLineBP(NeckPt, ShoulderRight)
                        Call AddLineBP(ShoulderLeft, ShoulderPt)
                        gdFShLth = LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt)

                    Case Else

                        Call AddLineBP(NeckPt, ShoulderPt)
                        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)  'Set the display shoulder length

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Draws the back shoulder for the current back neckline and back dart style. Both points are
    ''' ByRef, so every default and move below reaches the caller.
    ''' </summary>
    Friend Sub DrawBackShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        Dim dAngle As Double
        ' A coordinate that is exactly 0 is treated as unset and is replaced, axis by axis, from
        ' the global back neck or shoulder point. A NeckPt of (0, 4) becomes (gdpBNeckPt.X, 4).
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y
        '***************************************************************************************
        ' PURPOSE:   To add the back shoulder line to the pattern
        '
        ' ARGUMENTS: Neckline and Shoulder point
        '
        ' CHANGES: 09/20/04  General use point for back neck and shoulder points for EX=> Dolman neckline.
        '
        '***************************************************************************************

        Select Case udtStyle.BNeckline
            Case eBackNeckline.OffTheShoulderStyle

                'Draw nothing.

            Case eBackNeckline.BackNeckScoop

                ' For a back scoop on the front side, both points are reset from the globals. They
                ' are then passed to LinePt around gdpBSideWaist with half the angle that
                ' CalcAngle reports for NeckPt against the line at X = -gdBodyWidth from Y = Cb/2
                ' to Y = 0.
                Select Case giBBodySide
                    Case eSIDE.Front
                        NeckPt.X = gdpBNeckPt.X
                        NeckPt.Y = gdpBNeckPt.Y
                        ShoulderPt.X = gdpBShldPt.X
                        ShoulderPt.Y = gdpBShldPt.Y
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = udtMeas.Cb / 2.0#
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = 0
                        dAngle = CalcAngle(dpP0, dpP1, NeckPt)
                        ' Only half the angle is applied (a reported 20 becomes 10). The same
                        ' value is used for both points, and each LinePt call gets that point's
                        ' own distance from gdpBSideWaist.
                        dAngle = dAngle / 2.0#
                        LegLength = LINELENGTH(gdpBSideWaist, NeckPt)
                        Call LinePt(gdpBSideWaist, NeckPt, LegLength, dAngle, NeckPt)
                        LegLength = LINELENGTH(gdpBSideWaist, ShoulderPt)
                        Call LinePt(gdpBSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                        Call AddLineBP(NeckPt, ShoulderPt)

                    ' On the back side the points are drawn as given, after the zero defaults
                    ' above.
                    Case eSIDE.Back
                        Call AddLineBP(NeckPt, ShoulderPt)

                End Select

            ' Same repositioning as the back scoop, followed by the same stepped pleat
            ' construction as the front pleated neckline. NeckPt again ends 3 larger in Y.
            Case eBackNeckline.BackNeckScoopPleatsFoldUP

                Select Case giBBodySide
                    Case eSIDE.Front
                        NeckPt.X = gdpBNeckPt.X
                        NeckPt.Y = gdpBNeckPt.Y
                        ShoulderPt.X = gdpBShldPt.X
                        ShoulderPt.Y = gdpBShldPt.Y
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = udtMeas.Cb / 2.0#
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = 0
                        dAngle = CalcAngle(dpP0, dpP1, NeckPt)
                        dAngle = dAngle / 2.0#
                        LegLength = LINELENGTH(gdpBSideWaist, NeckPt)
                        Call LinePt(gdpBSideWaist, NeckPt, LegLength, dAngle, NeckPt)
                        LegLength = LINELENGTH(gdpBSideWaist, ShoulderPt)
                        Call LinePt(gdpBSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)

                        ' The thirds are taken from the repositioned points, so the pleat steps
                        ' follow the moved shoulder segment.
                        LegLength = LINELENGTH(NeckPt, ShoulderPt)
                        Call Locate(ShoulderPt, NeckPt, LegLength / 3.0#, P0)
                        Call Locate(NeckPt, ShoulderPt, LegLength / 3.0#, P2)
                        Call AddLineBP(ShoulderPt, P0)
                        Call RectangleMarking(P0)
                        P1.X = P0.X
                        P1.Y = P0.Y + 1.5

                        P2.Y = P2.Y + 1.5
                        Call RectangleMarking(P1)

                        LegLength = LINELENGTH(P1, P2)
                        Call Locate(P2, P1, LegLength * 2, P1)
                        Call AddLineBP(P1, P2)
                        Call CircleMarking(P2)

                        P3.X = P2.X
                        P3.Y = P2.Y + 1.5

                        NeckPt.Y = NeckPt.Y + 3

                        Call CircleMarking(P3)
                        LegLength = LINELENGTH(P3, NeckPt)
                        Call Locate(NeckPt, P3, LegLength * 2, P3)

                        Call AddLineBP(P3, NeckPt)

                        Call AddLineBP(P1, P0)
                        Call AddLineBP(P2, P3)

                    ' The back side applies the pleat steps to the points as given. It places the
                    ' label 1 further in X than P0, where the front uses 0.5.
                    Case eSIDE.Back

                        LegLength = LINELENGTH(NeckPt, ShoulderPt)
                        Call Locate(ShoulderPt, NeckPt, LegLength / 3.0#, P0)
                        Call Locate(NeckPt, ShoulderPt, LegLength / 3.0#, P2)
                        Call AddLineBP(ShoulderPt, P0)
                        Call RectangleMarking(P0)
                        P1.X = P0.X
                        P1.Y = P0.Y + 1.5

                        P2.Y = P2.Y + 1.5
                        Call RectangleMarking(P1)

                        LegLength = LINELENGTH(P1, P2)
                        Call Locate(P2, P1, LegLength * 2, P1)
                        Call AddLineBP(P1, P2)
                        Call CircleMarking(P2)
                        P3.X = P2.X
                        P3.Y = P2.Y + 1.5

                        NeckPt.Y = NeckPt.Y + 3

                        Call CircleMarking(P3)
                        LegLength = LINELENGTH(P3, NeckPt)
                        Call Locate(NeckPt, P3, LegLength * 2, P3)

                        Call AddLineBP(P3, NeckPt)

                        Call AddLineBP(P1, P0)
                        Call AddLineBP(P2, P3)

                        dpP0.X = P0.X + 1
                        dpP0.Y = P0.Y
                        gsPieceName = "Pleats Fold Up"
                        Call DrawTextToAngle(dpP0, 0)
                End Select

            Case eBackNeckline.StrapLess_V_Neckline

                'Draw nothing.

            Case Else

                ' Back dart styles not listed below draw no back shoulder line in this branch.
                Select Case udtStyle.BDarts
                    ' Every flat case passes gdFShLth to Locate and replaces ShoulderPt with the
                    ' result, so the back is sized by the front length.
                    Case eDartStyle.Flat
                        Select Case giGarmentType
                            Case eGarmentType.Blouse
                                Select Case udtStyle.UStyle
                                    Case 11
                                        ' Blouse style 11 takes the direction from the passed
                                        ' NeckPt to ShoulderPt. The other flat cases take it from
                                        ' the global gdpBNeckPt to gdpBShldPt, but still draw from
                                        ' NeckPt.
                                        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                                        Call AddLineBP(NeckPt, ShoulderPt)

                                    Case Else
                                        Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                                        Call AddLineBP(NeckPt, ShoulderPt)
                                End Select
                            Case Else
                                Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                                Call AddLineBP(NeckPt, ShoulderPt)

                        End Select

                    Case eDartStyle.EasedFWD, eDartStyle.EasedSide
                        ' When the shoulder length setting is positive, ShoulderPt's Y is
                        ' increased by 0.25 before Locate. This changes the direction Locate is
                        ' given, while the length passed is still gdFShLth.
                        If udtSetting.ShoulderLength > 0 Then
                            ShoulderPt.Y = ShoulderPt.Y + 0.25
                        End If
                        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                        Call AddLineBP(NeckPt, ShoulderPt)

                    Case eDartStyle.Dart
                        ' CalcBackShoulderDarts is called before the test. Not applies only to
                        ' gbBackShoulderDart, so a plain line is drawn when that flag is False or
                        ' when the front neckline is either listed style.
                        Call CalcBackShoulderDarts()

                        'Don't draw the shoulder dart when the neckline is Trapeze and front darts are used or the back neck is used. 
                        If Not gbBackShoulderDart Or udtStyle.FNeckline = eNeckline.TrapezeStyle Or udtStyle.FNeckline = eNeckline.BackNeckScoop Then
                            Call AddLineBP(NeckPt, ShoulderPt)
                        Else
                            ' With the dart, the line runs from the neck to the left dart point,
                            ' and two legs go from gdpBShoulderDtPt to each dart point. The line
                            ' then resumes from the right dart point to ShoulderPt, and
                            ' TrueBackShoulderDart is called only after the legs exist.
                            Call AddLineBP(NeckPt, gdpLeftBackDt)
                            Call DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt) 'the left side the dart leg.
                            Call DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt) 'the right side the dart leg. 
                            Call AddLineBP(ShoulderPt, gdpRightBackDt)
                            Call TrueBackShoulderDart()
                        End If

                    Case eDartStyle.Gathered
                        Call AddLineBP(NeckPt, ShoulderPt)

                    Case eDartStyle.BackArmscyeDrt
                        ' Armscye darts draw from the global back neck point, not NeckPt, at the
                        ' front length. The dart legs from gdpBShoulderDtPt follow, then the
                        ' truing call.
                        Call CalcBackArmscyeDarts()
                        Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                        Call AddLineBP(gdpBNeckPt, ShoulderPt)
                        Call DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt) 'the left side the dart leg.
                        Call DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt) 'the right side the dart leg. 
                        Call TrueBackShoulderDart()

                    Case eDartStyle.BackShoulderSiDrt
                        ' Same as the armscye case, but with no dart legs and no truing.
                        Call CalcBackArmscyeDarts()
                        Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                        Call AddLineBP(gdpBNeckPt, ShoulderPt)

                    Case eDartStyle.PleatsFoldedUp
                        Call AddLineBP(NeckPt, ShoulderPt)

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Takes its points ByVal, so the caller's points never change. Only the VNeckCF case and the
    ''' default dart case update gdFShLth; styles 4 to 7 leave it as it was.
    ''' </summary>
    Friend Sub DrawFrontDartsShoulderLine(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal ShoulderRight As Point2d, ByVal ShoulderLeft As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To add the front shoulder line to the pattern
        '
        ' RETURNS:   None
        '
        ' CHANGES:   02/08/05  Added code to draw the front dart and shoulder pleats line.
        '
        '***************************************************************************************

        Select Case udtStyle.FNeckline
            Case eNeckline.OffTheShoulderStyle

                'Draw nothing.

            Case eNeckline.VNeckCF
                ' VNeckCF uses the global draped neck point as it stands. Unlike the right-front
                ' path of DrawFrontShoulderLine, it does not recompute that point.
                Call AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)  'Set the display shoulder length

            Case eNeckline.StrapLess_V_Neckline

                'Draw nothing.

            Case Else

                Select Case udtStyle.FDarts

                    Case 4  'MULTIPLE DART
                        ' Like the multiple-dart case of DrawFrontShoulderLine, this draws two
                        ' pieces around the dart gap, but without setting the display length.
                        Call AddLineBP(NeckPt, ShoulderRight)
                        Call AddLineBP(ShoulderLeft, ShoulderPt)

                    Case 5
                        If udtStyle.FNeckline = eNeckline.VNeckCF Then
                            Call AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                        Else
                            Call AddLineBP(NeckPt, ShoulderPt)
                        End If
                    Case 6, 7
                        Call AddLineBP(NeckPt, ShoulderPt)

                    Case Else

                        ' The default case uses the global gdpFNeckPt instead of NeckPt, both for
                        ' the line and for the display length.
                        Call AddLineBP(gdpFNeckPt, ShoulderPt)
                        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)  'Set the display shoulder length

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' The placket strip is built on a segment in several steps. First, P0 and P1 are located
    ''' dBtnInc in from each end and passed through LinePt with gdRAngle, the sign flipped for the
    ''' left front so the strip falls on the mirrored side. The strip is then closed with three
    ''' lines, and the midpoints P2 and P3 are marked. gdFShLth is recomputed in every path from
    ''' what was drawn, rounded to 3 decimals.
    ''' </summary>
    Friend Sub DrawFrontShoulderLinePlacket(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To add the front shoulder line PLACKET to the pattern
        '
        ' RETURNS:   None
        '
        ' CHANGES:   08/16/2005  Doesn't add the ease marking for the front shoulder placket when the original shoulder ease is > 0.
        '                       Put the formula in a more readable funtional format.
        '***************************************************************************************
        Dim blnAdd As Boolean = True
        ' Front placket width is twice the button width plus 0.375. A 0.5 button gives 1.375,
        ' against the back routines' ButtonWidth + 0.25, which is 0.75.
        Dim dBtnInc As Double = udtSetting.ButtonWidth * 2.0# + 0.375 'Button Width

        'Back, front difference. 
        LegLength = System.Math.Round(LINELENGTH(gdpBNeckPt, gdpBShldPt), 3)

        ' LegLength now holds the back shoulder length rounded to 3 decimals. Each ease test below
        ' reads it, so it is taken before gdFShLth is replaced by the front length.
        Select Case udtStyle.FDarts
            Case eDartStyle.Dart

                ' The piece from the neck to ShoulderRight goes on layer 100 with colUFront. The
                ' piece from ShoulderLeft to the shoulder goes on layer 102 with colUSFront, and
                ' layer 100 with colUFront is restored at the end of this branch.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

                Select Case udtStyle.ShoulderPlacket
                    ' Select Case compares ShoulderPlacket with blnAdd, which is True, so this is
                    ' the placket case; any other value falls to Case Else.
                    Case blnAdd

                        Call DrawMarkings(NeckPt, ShoulderRight)

                        Call Locate(NeckPt, ShoulderRight, dBtnInc, P0)
                        Call Locate(ShoulderRight, NeckPt, dBtnInc, P1)

                        Select Case giFBodySide
                            Case eSIDE.FrontLeft
                                Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                                Call LinePt(ShoulderRight, P1, dBtnInc, -gdRAngle, P1)
                            Case Else
                                Call LinePt(NeckPt, P0, dBtnInc, -gdRAngle, P0)
                                Call LinePt(ShoulderRight, P1, dBtnInc, gdRAngle, P1)
                        End Select

                        ' P2 and P3 are the midpoints of the strip's two end edges. They are
                        ' passed to DrawMarkings after the strip outline is drawn.
                        Call LocateMid(NeckPt, P0, P2)
                        Call LocateMid(ShoulderRight, P1, P3)
                        Call AddLineBP(P0, P1)
                        Call AddLineBP(NeckPt, P0)
                        Call AddLineBP(ShoulderRight, P1)
                        Call DrawMarkings(P2, P3)

                    Case Else
                        ' Without a placket only the neck-side piece is drawn here; the outer
                        ' piece follows after the layer change.
                        Call AddLineBP(NeckPt, ShoulderRight)
                End Select
                'Screw up all the ease loctions.

                gdFShLth = System.Math.Round(LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt), 3)

                ' The front length here is the sum of the two pieces either side of the dart. A
                ' filled ease circle goes 0.5 from NeckPt toward ShoulderRight when the back is
                ' longer, no shoulder length setting is given and the back is not pleated. For
                ' example, back 5.125 against front 4.875 marks ease, while equal lengths do not.
                If LegLength > gdFShLth And _
                    udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> eDartStyle.Pleated Then
                    'This is Dart Style.
                    Call Locate(NeckPt, ShoulderRight, 0.5, P1)
                    Call FilledEaseCircleMarking(P1)
                End If

                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)

                Select Case udtStyle.ShoulderPlacket
                    Case blnAdd
                        Call DrawMarkings(ShoulderPt, ShoulderLeft)
                        Call Locate(ShoulderPt, ShoulderLeft, dBtnInc, P0)
                        Call Locate(ShoulderLeft, ShoulderPt, dBtnInc, P1)
                        Select Case giFBodySide
                            Case eSIDE.FrontLeft
                                Call LinePt(ShoulderPt, P0, dBtnInc, -gdRAngle, P0)
                                Call LinePt(ShoulderLeft, P1, dBtnInc, gdRAngle, P1)
                            Case Else
                                Call LinePt(ShoulderPt, P0, dBtnInc, gdRAngle, P0)
                                Call LinePt(ShoulderLeft, P1, dBtnInc, -gdRAngle, P1)
                        End Select

                        Call LocateMid(ShoulderLeft, P1, P2)
                        Call LocateMid(ShoulderPt, P0, P3)
                        Call AddLineBP(P0, P1)
                        Call AddLineBP(ShoulderPt, P0)
                        Call AddLineBP(ShoulderLeft, P1)
                        Call DrawMarkings(P2, P3)
                    Case Else
                        Call AddLineBP(ShoulderLeft, ShoulderPt)
                End Select

                ' Same test for the outer piece, with the circle placed 0.5 from ShoulderPt toward
                ' ShoulderLeft.
                If LegLength > gdFShLth And _
                udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> eDartStyle.Pleated Then
                    'This is Dart Style.
                    Call Locate(ShoulderPt, ShoulderLeft, 0.5, P0)
                    Call FilledEaseCircleMarking(P0)
                End If

                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

            Case Else
                'Flat pattern marks. 
                Select Case udtStyle.ShoulderPlacket
                    Case blnAdd

                        ' Without a dart, the placket spans the whole neck-to-shoulder segment.
                        Call DrawMarkings(NeckPt, ShoulderPt)
                        Call Locate(NeckPt, ShoulderPt, dBtnInc, P0)
                        Call Locate(ShoulderPt, NeckPt, dBtnInc, P1)

                        Select Case giFBodySide
                            Case eSIDE.FrontLeft
                                Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                                Call LinePt(ShoulderPt, P1, dBtnInc, -gdRAngle, P1)
                            Case Else
                                Call LinePt(NeckPt, P0, dBtnInc, -gdRAngle, P0)
                                Call LinePt(ShoulderPt, P1, dBtnInc, gdRAngle, P1)
                        End Select

                        Call LocateMid(NeckPt, P0, P2)
                        Call LocateMid(ShoulderPt, P1, P3)
                        Call AddLineBP(P0, P1)
                        Call AddLineBP(NeckPt, P0)
                        Call AddLineBP(ShoulderPt, P1)
                        Call DrawMarkings(P2, P3)
                    Case Else
                        Call AddLineBP(NeckPt, ShoulderPt)
                End Select
                'Screw up all the ease loctions.

                gdFShLth = System.Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)

                ' Dolman styles get no ease circles here. Otherwise circles go 0.5 in from both
                ' ends, and only when no placket is drawn, whereas the dart branch also marks ease
                ' over a placket.
                If udtStyle.StyleName <> "Dolman" Then
                    If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And Not udtStyle.ShoulderPlacket And udtStyle.BDarts <> eDartStyle.Pleated Then
                        'This is dart style. 
                        Call Locate(ShoulderPt, NeckPt, 0.5, P0)
                        Call Locate(NeckPt, ShoulderPt, 0.5, P1)

                        Call FilledEaseCircleMarking(P1)
                        Call FilledEaseCircleMarking(P0)

                    End If
                End If

        End Select

    End Sub
    ''' <summary>
    ''' NeckPt and ShoulderPt get the same zero-coordinate defaults as in DrawBackShoulderLine. Only
    ''' ShoulderPt is ByRef, so its default and any relocation reach the caller, while changes to
    ''' NeckPt stay local.
    ''' </summary>
    Friend Sub DrawBackShoulderLinePlacket(ByVal NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByVal ShoulderRight As Point2d, ByVal ShoulderLeft As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To draw the back shoulder line for the garment
        '
        ' ARGUMENTS: Neck and shoulder points 
        ' CHANGES:  09/02/04  Added code for flat pattern making. 
        '
        '***************************************************************************************
        Dim blnAdd As Boolean = True
        ' Back placket width is the button width plus 0.25, so a 0.5 button gives 0.75.
        Dim dBtnInc As Double = udtSetting.ButtonWidth + 0.25

        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y

        ' gdFShLth is rounded in place to 3 decimals, so the global keeps the rounded value for
        ' later readers.
        gdFShLth = System.Math.Round(gdFShLth, 3)

        ' With a shoulder length setting, or a placket on a non-Dolman style, Locate is given the
        ' front length from NeckPt and its result replaces ShoulderPt. The moved point also
        ' reaches the caller.
        If udtSetting.ShoulderLength <> 0 Or _
            (udtStyle.ShoulderPlacket And udtStyle.StyleName <> "Dolman") Then
            'Pull the neck down. 
            Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        End If

        Select Case udtStyle.BDarts
            ' Pleated backs measure the two pieces either side of the pleat gap. Math.Round with
            ' no digit count gives a whole number and rounds halves to even, so 4.5 becomes 4 and
            ' 4.6 becomes 5 before the comparison with gdFShLth.
            Case eDartStyle.Pleated

                LegLength = System.Math.Round(LINELENGTH(NeckPt, ShoulderLeft) + _
                    LINELENGTH(ShoulderRight, ShoulderPt))

                ' The neck piece goes on layer 104 with colUBack and the outer piece on layer 105
                ' with colUSBack. Layer 104 with colUBack is restored afterward.
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

                Select Case udtStyle.ShoulderPlacket
                    Case blnAdd

                        Call DrawMarkings(NeckPt, ShoulderLeft)

                        Call Locate(NeckPt, ShoulderLeft, dBtnInc, P0)
                        Call Locate(ShoulderLeft, NeckPt, dBtnInc, P1)

                        ' Unlike the front placket, the angle signs do not depend on the body
                        ' side, and no midpoint markings are drawn.
                        Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                        Call LinePt(ShoulderLeft, P1, dBtnInc, -gdRAngle, P1)

                        Call AddLineBP(P0, P1)
                        Call AddLineBP(NeckPt, P0)
                        Call AddLineBP(ShoulderLeft, P1)

                    Case Else
                        Call AddLineBP(NeckPt, ShoulderLeft)
                End Select

                ' Here the ease circle depends only on the two lengths, with none of the setting
                ' or pleat tests the front routine applies.
                If LegLength > gdFShLth Then
                    'This is Dart Style.
                    Call Locate(NeckPt, ShoulderLeft, 0.5, P1)
                    Call FilledEaseCircleMarking(P1)
                End If

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)

                Select Case udtStyle.ShoulderPlacket
                    Case blnAdd

                        Call DrawMarkings(ShoulderPt, ShoulderRight)

                        Call Locate(ShoulderPt, ShoulderRight, dBtnInc, P0)
                        Call Locate(ShoulderRight, ShoulderPt, dBtnInc, P1)

                        Call LinePt(ShoulderPt, P0, dBtnInc, -gdRAngle, P0)
                        Call LinePt(ShoulderRight, P1, dBtnInc, gdRAngle, P1)

                        Call AddLineBP(P0, P1)
                        Call AddLineBP(ShoulderPt, P0)
                        Call AddLineBP(ShoulderRight, P1)
                    Case Else
                        Call AddLineBP(ShoulderPt, ShoulderRight)
                End Select

                If LegLength > gdFShLth Then
                    'This is Dart Style.
                    Call Locate(ShoulderPt, ShoulderRight, 0.5, P0)
                    Call FilledEaseCircleMarking(P0)
                End If

                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

            Case Else
                'Flat pattern marks. 
                Select Case udtStyle.ShoulderPlacket
                    Case blnAdd

                        Call DrawMarkings(NeckPt, ShoulderPt)
                        Call Locate(NeckPt, ShoulderPt, dBtnInc, P0)
                        Call Locate(ShoulderPt, NeckPt, dBtnInc, P1)

                        Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                        Call LinePt(ShoulderPt, P1, dBtnInc, -gdRAngle, P1)

                        Call AddLineBP(P0, P1)
                        Call AddLineBP(NeckPt, P0)
                        Call AddLineBP(ShoulderPt, P1)
                    Case Else
                        Call AddLineBP(NeckPt, ShoulderPt)
                End Select
                'Screw up all the ease loctions.
                LegLength = System.Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)

                ' Flat backs compare the drawn length, rounded to 3 decimals, with the front. A
                ' longer back gets ease circles 0.5 in from each end unless the style is Dolman.
                If udtStyle.StyleName <> "Dolman" Then

                    If LegLength > gdFShLth Then
                        Call Locate(ShoulderPt, NeckPt, 0.5, P0)
                        Call Locate(NeckPt, ShoulderPt, 0.5, P1)

                        Call FilledEaseCircleMarking(P0)
                        Call FilledEaseCircleMarking(P1)
                    End If
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Draws two pieces: neck to ShortTopPt on layer 100, and wrist to ShortTopPt on layer 126,
    ''' each with an optional placket. ShortTopPt is ByVal, so the placket shifts made to it stay
    ''' local.
    ''' </summary>
    Friend Sub DrawFrontShoulderLineDolman(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShortTopPt As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To add the front shoulder line for the short dolman sleeve.
        '
        ' ARGUMENTS: Neckline, shoulder, wrist, short  points
        '
        ' CHANGES:  05/04/07  Added shoulder placket led to the OUTER DOLMAN
        '***************************************************************************************
        Dim blnAdd As Boolean = True
        Dim dBtnInc As Double = udtSetting.ButtonWidth * 2.0# + 0.375 'Button Width

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd
                ' With a placket, the neck piece ends dBtnInc short of ShortTopPt in X.
                ShortTopPt.X = ShortTopPt.X - dBtnInc

                Call DrawMarkings(NeckPt, ShortTopPt)

                Call Locate(NeckPt, ShortTopPt, dBtnInc, P0)
                Call Locate(ShortTopPt, NeckPt, dBtnInc, P1)

                Select Case giFBodySide
                    Case eSIDE.FrontLeft
                        Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, -gdRAngle, P1)
                    Case Else
                        Call LinePt(NeckPt, P0, dBtnInc, -gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, gdRAngle, P1)
                End Select

                Call LocateMid(NeckPt, P0, P2)
                Call LocateMid(ShortTopPt, P1, P3)
                Call AddLineBP(P0, P1)
                Call AddLineBP(NeckPt, P0)
                Call AddLineBP(ShortTopPt, P1)
                Call DrawMarkings(P2, P3)

            Case Else
                Call AddLineBP(NeckPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 126)
        gActiveCAD.SetColor(-1, colSleeveShort)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd

                ' The sleeve piece moves the point forward by the front plus back placket widths.
                ' With a 0.5 button, an original X of 10 is 8.625 for the neck piece and 10.75
                ' here, a net shift of the back width, 0.75.
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2.0# + 0.375) + (udtSetting.ButtonWidth + 0.25)
                Call DrawMarkings(TopWristPt, ShortTopPt)

                Call Locate(TopWristPt, ShortTopPt, dBtnInc, P0)
                Call Locate(ShortTopPt, TopWristPt, dBtnInc, P1)

                Select Case giFBodySide
                    Case eSIDE.FrontLeft
                        ' For each body side, the angle signs here are the reverse of those used
                        ' for the neck piece.
                        Call LinePt(TopWristPt, P0, dBtnInc, -gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, gdRAngle, P1)
                    Case Else
                        Call LinePt(TopWristPt, P0, dBtnInc, gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, -gdRAngle, P1)
                End Select

                Call LocateMid(ShortTopPt, P1, P2)
                Call LocateMid(TopWristPt, P0, P3)
                Call AddLineBP(P0, P1)
                Call AddLineBP(TopWristPt, P0)
                Call AddLineBP(ShortTopPt, P1)
                Call DrawMarkings(P2, P3)
            Case Else
                Call AddLineBP(ShortTopPt, TopWristPt)
        End Select

        ' Restores layer 100 and colUFront, as set at the start.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub
    ''' <summary>
    ''' Two pieces, on layer 104 and then layer 127. The strip uses the back placket width, while
    ''' ShortTopPt is shifted by the front width.
    ''' </summary>
    Friend Sub DrawBackShoulderLineDolman(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShortTopPt As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To draw the back shoulder line for the short dolman sleeve.
        '
        ' ARGUMENTS: Neck and back wrist points.
        '
        ' CHANGES:  06/19/04 Changed how many shoulder darts are for the dolman style.
        '***************************************************************************************
        Dim blnAdd As Boolean = True
        Dim dBtnInc As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd

                ' Shifts ShortTopPt the other way from the front routine. With a 0.5 button, 10
                ' becomes 11.375 for the neck piece, then 11.375 - 1.375 - 0.75 = 9.25 for the
                ' sleeve piece.
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2.0# + 0.375)
                Call DrawMarkings(NeckPt, ShortTopPt)

                Call Locate(NeckPt, ShortTopPt, dBtnInc, P0)
                Call Locate(ShortTopPt, NeckPt, dBtnInc, P1)

                Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                Call LinePt(ShortTopPt, P1, dBtnInc, -gdRAngle, P1)

                Call AddLineBP(P0, P1)
                Call AddLineBP(NeckPt, P0)
                Call AddLineBP(ShortTopPt, P1)
            Case Else
                Call AddLineBP(NeckPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd

                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2.0# + 0.375) - (udtSetting.ButtonWidth + 0.25)
                Call DrawMarkings(TopWristPt, ShortTopPt)

                Call Locate(TopWristPt, ShortTopPt, dBtnInc, P0)
                Call Locate(ShortTopPt, TopWristPt, dBtnInc, P1)

                Call LinePt(TopWristPt, P0, dBtnInc, -gdRAngle, P0)
                Call LinePt(ShortTopPt, P1, dBtnInc, gdRAngle, P1)

                Call AddLineBP(P0, P1)
                Call AddLineBP(TopWristPt, P0)
                Call AddLineBP(ShortTopPt, P1)
            Case Else
                Call AddLineBP(TopWristPt, ShortTopPt)
        End Select

        ' Restores layer 104 and colUBack, as set at the start.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

    End Sub
    ''' <summary>
    ''' Draws three pieces: neck to ShoulderPt on layer 100, ShoulderPt to ShortTopPt on layer 102,
    ''' and wrist to ShortTopPt on layer 126. Each has an optional placket built the same way as in
    ''' DrawFrontShoulderLinePlacket, and the neck piece uses the given points unshifted.
    ''' </summary>
    Friend Sub DrawFrontShoulderLineDolmanPrincess(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShoulderPt As Point2d, ByVal ShortTopPt As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To add the front shoulder line for the short princess dolman sleeve.
        '
        ' ARGUMENTS: Neckline, shoulder, wrist, short  points
        '
        '***************************************************************************************
        Dim blnAdd As Boolean = True
        Dim dBtnInc As Double = udtSetting.ButtonWidth * 2.0# + 0.375 'Button Width

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd
                Call DrawMarkings(NeckPt, ShoulderPt)
                Call Locate(NeckPt, ShoulderPt, dBtnInc, P0)
                Call Locate(ShoulderPt, NeckPt, dBtnInc, P1)

                Select Case giFBodySide
                    Case eSIDE.FrontLeft
                        Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                        Call LinePt(ShoulderPt, P1, dBtnInc, -gdRAngle, P1)
                    Case Else
                        Call LinePt(NeckPt, P0, dBtnInc, -gdRAngle, P0)
                        Call LinePt(ShoulderPt, P1, dBtnInc, gdRAngle, P1)
                End Select

                Call LocateMid(NeckPt, P0, P2)
                Call LocateMid(ShoulderPt, P1, P3)
                Call AddLineBP(P0, P1)
                Call AddLineBP(NeckPt, P0)
                Call AddLineBP(ShoulderPt, P1)
                Call DrawMarkings(P2, P3)

            Case Else
                Call AddLineBP(NeckPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd
                ' ShortTopPt moves back by the front width for the middle piece, then forward by
                ' both widths for the sleeve piece. With a 0.5 button, an X of 10 becomes 8.625
                ' and then 10.75.
                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2.0# + 0.375)
                Call DrawMarkings(ShoulderPt, ShortTopPt)

                Call Locate(ShoulderPt, ShortTopPt, dBtnInc, P0)
                Call Locate(ShortTopPt, ShoulderPt, dBtnInc, P1)

                Select Case giFBodySide
                    Case eSIDE.FrontLeft
                        Call LinePt(ShoulderPt, P0, dBtnInc, gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, -gdRAngle, P1)
                    Case Else
                        Call LinePt(ShoulderPt, P0, dBtnInc, -gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, gdRAngle, P1)
                End Select

                Call LocateMid(ShortTopPt, P1, P2)
                Call LocateMid(ShoulderPt, P0, P3)
                Call AddLineBP(P0, P1)
                Call AddLineBP(ShoulderPt, P0)
                Call AddLineBP(ShortTopPt, P1)
                Call DrawMarkings(P2, P3)

            Case Else
                Call AddLineBP(ShoulderPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 126)
        gActiveCAD.SetColor(-1, colSleeveShort)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd

                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2.0# + 0.375) + (udtSetting.ButtonWidth + 0.25)
                Call DrawMarkings(TopWristPt, ShortTopPt)
                Call Locate(TopWristPt, ShortTopPt, dBtnInc, P0)
                Call Locate(ShortTopPt, TopWristPt, dBtnInc, P1)

                Select Case giFBodySide
                    Case eSIDE.FrontLeft
                        Call LinePt(TopWristPt, P0, dBtnInc, -gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, gdRAngle, P1)
                    Case Else
                        Call LinePt(TopWristPt, P0, dBtnInc, gdRAngle, P0)
                        Call LinePt(ShortTopPt, P1, dBtnInc, -gdRAngle, P1)
                End Select

                Call LocateMid(ShortTopPt, P1, P2)
                Call LocateMid(TopWristPt, P0, P3)
                Call AddLineBP(P0, P1)
                Call AddLineBP(TopWristPt, P0)
                Call AddLineBP(ShortTopPt, P1)
                Call DrawMarkings(P2, P3)

            Case Else
                Call AddLineBP(ShortTopPt, TopWristPt)
        End Select

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub
    ''' <summary>
    ''' Three pieces on layers 104, 105 and 127, with back-style plackets that draw no midpoint
    ''' markings. Layer 104 with colUBack is restored at the end.
    ''' </summary>
    Friend Sub DrawBackShoulderLineDolmanPrincess(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShoulderPt As Point2d, ByVal ShortTopPt As Point2d)
        '***************************************************************************************
        ' PURPOSE:   To draw the back shoulder line for the short princess dolman sleeve.
        '
        ' ARGUMENTS: Neck and back wrist points.
        '
        ' CHANGES:  06/19/04 Changed how many shoulder darts are for the dolman style.
        '***************************************************************************************
        Dim blnAdd As Boolean = True
        Dim dBtnInc As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd
                Call DrawMarkings(NeckPt, ShoulderPt)
                Call Locate(NeckPt, ShoulderPt, dBtnInc, P0)
                Call Locate(ShoulderPt, NeckPt, dBtnInc, P1)
                Call LinePt(NeckPt, P0, dBtnInc, gdRAngle, P0)
                Call LinePt(ShoulderPt, P1, dBtnInc, -gdRAngle, P1)
                Call AddLineBP(P0, P1)
                Call AddLineBP(NeckPt, P0)
                Call AddLineBP(ShoulderPt, P1)
            Case Else
                Call AddLineBP(NeckPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd

                ' ShortTopPt moves forward by the front width for the middle piece, then back by
                ' both widths. With a 0.5 button, 10 becomes 11.375 and then 9.25.
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2.0# + 0.375)
                ' The middle piece runs from ShortTopPt to ShoulderPt, the reverse of the front
                ' routine, so P0 is measured from ShortTopPt.
                Call DrawMarkings(ShortTopPt, ShoulderPt)
                Call Locate(ShortTopPt, ShoulderPt, dBtnInc, P0)
                Call Locate(ShoulderPt, ShortTopPt, dBtnInc, P1)
                Call LinePt(ShortTopPt, P0, dBtnInc, -gdRAngle, P0)
                Call LinePt(ShoulderPt, P1, dBtnInc, gdRAngle, P1)
                Call AddLineBP(P0, P1)
                Call AddLineBP(ShortTopPt, P0)
                Call AddLineBP(ShoulderPt, P1)
            Case Else
                Call AddLineBP(ShortTopPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)

        Select Case udtStyle.ShoulderPlacket
            Case blnAdd

                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2.0# + 0.375) - (udtSetting.ButtonWidth + 0.25)
                Call DrawMarkings(TopWristPt, ShortTopPt)

                Call Locate(TopWristPt, ShortTopPt, dBtnInc, P0)
                Call Locate(ShortTopPt, TopWristPt, dBtnInc, P1)
                Call LinePt(TopWristPt, P0, dBtnInc, -gdRAngle, P0)
                Call LinePt(ShortTopPt, P1, dBtnInc, gdRAngle, P1)
                Call AddLineBP(P0, P1)
                Call AddLineBP(TopWristPt, P0)
                Call AddLineBP(ShortTopPt, P1)
            Case Else
                Call AddLineBP(TopWristPt, ShortTopPt)
        End Select

        ' Restores layer 104 and colUBack, as set at the start.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

    End Sub

End Module
