''' <summary>
''' Draws the front and back waistline seams of an upper pattern piece into the active CAD drawing,
''' together with the waist darts or panel seam ends that cross them, and records each waist length
''' in shared globals. Every waistline routine first gets the centre front and centre back heights
''' from GetEmpireFinLength, then reads side-waist and dart points from globals, mirroring them for
''' the left body side. A natural waist joins those points as they are, while a peaked or dropped
''' waist re-finds the dart points on the straight line from side to centre and sets both dart legs
''' from one measured length. The dart and princess routines write the moved dart points back into
''' the gdpEmpire dart globals, so those globals must be set before a call and change with it, and
''' module-level fields carry working points between calls.
''' </summary>
Module modEmpireWaistlines

    ''' <summary>
    ''' dpP0 is the middle point of the side arc for the gown style, dpP2 the shifted midpoint of a
    ''' curved dart leg, and WaistDartCenter the midpoint between the two dart points at the waist;
    ''' CfWaistPt and CbWaistPt are the centre front and centre back ends of the waistline, rebuilt
    ''' at the start of each waistline routine.
    ''' </summary>
    Private dpP0, dpP2, WaistDartCenter, CfWaistPt, CbWaistPt As Point2d
    ''' <summary>
    ''' The fin lengths are the vertical positions of the centre front and centre back waist points
    ''' filled by GetEmpireFinLength; LegLength is reused for whichever dart leg or waist segment
    ''' the current routine last measured, so its value only means something inside one call.
    ''' </summary>
    Private FrontFinLength, BackFinLength, LegLength As Double
    ''' <summary>
    ''' Working side-waist and dart apex points filled at the start of each routine; because they
    ''' live at module level, a value from an earlier call survives whenever a routine skips setting
    ''' it, for example when the body side index is neither 0 nor 1.
    ''' </summary>
    Private FMidSideWaist, BMidSideWaist, FUDartPoint, FLDartPoint As Point2d
    ''' <summary>
    ''' Only EmpireFrontWaistlineForWaistDart uses these P0 and P1; the other routines that need P0
    ''' and P1 declare locals that hide them.
    ''' </summary>
    Private BUDartPoint, BLDartPoint, P0, P1 As Point2d

    ''' <summary>
    ''' Sets the vertical position of the centre front and centre back waist points from the upper
    ''' length and the waist styles. With ULength 3 the raise is the base, and a peak adds and a
    ''' drop subtracts the depth: RaiseWaist 2 and CfWaistDepth 1.5 give 3.5 when peaked and 0.5
    ''' when dropped. ULength 2 ignores the styles. Any other length starts from zero, so a natural
    ''' waist sits at minus Blousing. A style that matches no case leaves the ByRef argument as the
    ''' caller passed it.
    ''' </summary>
    Friend Sub GetEmpireFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)

        ' A zero style is written back into udtStyle as a natural waist, so the caller sees the
        ' default too and an unset style always reaches the natural case below.
        If udtStyle.FWaistStyle = 0 Then udtStyle.FWaistStyle = eWaistStyle.eNaturalWaist
        If udtStyle.BWaistStyle = 0 Then udtStyle.BWaistStyle = eWaistStyle.eNaturalWaist

        Select Case udtStyle.ULength
            Case 3

                Select Case udtStyle.FWaistStyle
                    Case eWaistStyle.eNaturalWaist
                        FrontFinLength = udtSetting.RaiseWaist
                    Case eWaistStyle.eFrontPeaked
                        FrontFinLength = udtSetting.RaiseWaist + udtSetting.CfWaistDepth
                    Case eWaistStyle.eFrontDropped
                        FrontFinLength = udtSetting.RaiseWaist - udtSetting.CfWaistDepth
                End Select
                Select Case udtStyle.BWaistStyle
                    Case eWaistStyle.eNaturalWaist
                        BackFinLength = udtSetting.RaiseWaist
                    Case eWaistStyle.eBackPeaked
                        BackFinLength = udtSetting.RaiseWaist + udtSetting.CbWaistDepth
                    Case eWaistStyle.eBackDropped
                        BackFinLength = udtSetting.RaiseWaist - udtSetting.CbWaistDepth
                End Select

            Case 2
                FrontFinLength = udtSetting.RaiseWaist
                BackFinLength = udtSetting.RaiseWaist

            Case Else
                Select Case udtStyle.FWaistStyle
                    Case eWaistStyle.eNaturalWaist
                        ' Minus Blousing puts the centre front as low as the princess routines put
                        ' the side and seam points, since they subtract the same Blousing from
                        ' those.
                        FrontFinLength = -udtSetting.Blousing
                    Case eWaistStyle.eFrontPeaked
                        FrontFinLength = udtSetting.CfWaistDepth
                    Case eWaistStyle.eFrontDropped
                        FrontFinLength = -udtSetting.CfWaistDepth
                End Select
                Select Case udtStyle.BWaistStyle
                    Case eWaistStyle.eNaturalWaist
                        BackFinLength = -udtSetting.Blousing
                    Case eWaistStyle.eBackPeaked
                        BackFinLength = udtSetting.CbWaistDepth
                    Case eWaistStyle.eBackDropped
                        BackFinLength = -udtSetting.CbWaistDepth
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Draws the front waist on layer 100 from the stored side-waist and dart globals, stores its
    ''' length, adds the waist darts and saves the dart points back. With no dart opening it is one
    ''' line; otherwise each side of the dart is drawn as its own segment and the opening is left
    ''' out of the length.
    ''' </summary>
    Friend Sub EmpireFrontWaistline()

        Dim P0, P1 As Point2d

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Both fin lengths are refreshed here, but only FrontFinLength is used below.
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' The left side mirrors about centre front by negating X: a side waist at X 4 is drawn at
        ' X -4. A body side other than 0 or 1 leaves P0 and P1 at zero and FMidSideWaist at its
        ' earlier value.
        Select Case giFBodySide
            Case 0 'right side

                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y
                P0.X = gdpEmpireFRDart.X
                P0.Y = gdpEmpireFRDart.Y
                P1.X = gdpEmpireFLDart.X
                P1.Y = gdpEmpireFLDart.Y

            Case 1 'left side

                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y
                P0.X = -gdpEmpireFRDart.X
                P0.Y = gdpEmpireFRDart.Y
                P1.X = -gdpEmpireFLDart.X
                P1.Y = gdpEmpireFLDart.Y

        End Select

        ' Zero distance between the two stored dart points means there is no dart opening at the
        ' waist, and both style branches then draw a single line from centre front to side.
        Dim LegDistance As Double = LINELENGTH(P0, P1)
        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength

        Select Case udtStyle.FWaistStyle

            Case eWaistStyle.eNaturalWaist

                If LegDistance = 0 Then
                    'no waist leg!
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    'waist leg is present
                    AddLineBP(CfWaistPt, P0)
                    LegLength = LINELENGTH(CfWaistPt, P0)
                    AddLineBP(P1, FMidSideWaist)
                    ' The waist length is the two outer pieces only; the line between P1 and P0
                    ' across the dart opening is drawn but not counted.
                    gdFWaistLength = LINELENGTH(P1, FMidSideWaist) + LegLength
                    AddLineBP(P1, P0)
                End If

            Case eWaistStyle.eFrontPeaked, eWaistStyle.eFrontDropped

                If LegDistance = 0 Then
                    '****  No waist leg ****
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    '****  Waist leg present  ****
                    CfWaistPt.X = 0
                    CfWaistPt.Y = FrontFinLength

                    ' The centre front has moved up or down, so the right dart point is re-found:
                    ' Locate rewrites P0 from the apex with distance 10, then FindInt is given the
                    ' apex-to-P0 line and the side-to-centre-front line and writes its result into
                    ' P0.
                    Locate(FUDartPoint, P0, 10, P0)
                    FindInt(FUDartPoint, P0, FMidSideWaist, CfWaistPt, P0)
                    LegLength = LINELENGTH(FUDartPoint, P0)

                    ' P1 is reset from the apex using the right leg's measured length, so both
                    ' dart legs are set from one length.
                    Locate(FUDartPoint, P1, LegLength, P1)

                    AddLineBP(FMidSideWaist, P1)
                    AddLineBP(P0, CfWaistPt)
                    AddLineBP(P1, P0)

                    gdFWaistLength = LINELENGTH(FMidSideWaist, P1) + LINELENGTH(P0, CfWaistPt)

                End If

        End Select

        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength
        ' ULength 1 hands the darts to SheathFrontWaistDarts, which takes no arguments; other
        ' lengths draw the dart from the apex to the two waist points found above. With no front
        ' torso darts neither is called.
        If udtStyle.ULength = 1 Then
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

        Else

            If udtStyle.NumFTorsoDarts > 0 Then EmpireFrontWaistDarts(FUDartPoint, P0, P1)
        End If

        ' The moved points go back into the globals this routine read, so a second call starts
        ' from them; on the left side the stored X is the negated one.
        gdpEmpireFRDart.X = P0.X
        gdpEmpireFRDart.Y = P0.Y
        gdpEmpireFLDart.X = P1.X
        gdpEmpireFLDart.Y = P1.Y

    End Sub

    ''' <summary>
    ''' Front waist variant that takes the side waist and left dart point from the caller while the
    ''' right dart point still comes from gdpEmpireFRDart. It calls EmpireFrontWaistDarts whatever
    ''' ULength or the torso dart count is, and only the right dart point is saved back.
    ''' </summary>
    Friend Sub EmpireFrontWaistlineForWaistDart(ByVal FSideWaist As Point2d, ByVal WaistLeftDart As Point2d)

        Dim WaistRightDart As Point2d

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Select Case giFBodySide
            Case 0 'right side

                FMidSideWaist.X = FSideWaist.X
                FMidSideWaist.Y = FSideWaist.Y
                WaistRightDart.X = gdpEmpireFRDart.X

            Case 1 'left side

                FMidSideWaist.X = -FSideWaist.X
                FMidSideWaist.Y = FSideWaist.Y
                WaistRightDart.X = -gdpEmpireFRDart.X

        End Select
        WaistRightDart.Y = gdpEmpireFRDart.Y
        ' WaistLeftDart is ByVal, so mirroring it for the left side leaves the caller's point
        ' unchanged.
        If giFBodySide = 1 Then WaistLeftDart.X = -WaistLeftDart.X

        Dim LegDistance As Double = LINELENGTH(WaistRightDart, WaistLeftDart)
        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength

        Select Case udtStyle.FWaistStyle

            Case eWaistStyle.eNaturalWaist

                If LegDistance = 0 Then
                    'no waist leg!
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    'waist leg is present
                    AddLineBP(CfWaistPt, WaistRightDart)
                    LegLength = LINELENGTH(CfWaistPt, WaistRightDart)
                    AddLineBP(WaistLeftDart, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(WaistLeftDart, FMidSideWaist) + LegLength
                    ' A shaped dart gets no closing line across its opening: Locate is called from
                    ' each dart point with the centre front or side point and distance 1, filling
                    ' the module-level P0 and P1, and each gets an ease circle marking.
                    Select Case udtStyle.FDartShape
                        Case eDartShape.eShaped
                            Locate(WaistRightDart, CfWaistPt, 1, P0)
                            Locate(WaistLeftDart, FMidSideWaist, 1, P1)
                            EaseCircleMarking(P0)
                            EaseCircleMarking(P1)
                        Case Else
                            AddLineBP(WaistLeftDart, WaistRightDart)
                    End Select

                End If

            Case eWaistStyle.eFrontPeaked, eWaistStyle.eFrontDropped

                If LegDistance = 0 Then
                    '****  No waist leg ****
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    '****  Waist leg present  ****
                    CfWaistPt.X = 0
                    CfWaistPt.Y = FrontFinLength

                    ' Same re-finding as in EmpireFrontWaistline: the right dart point is
                    ' rewritten by Locate and FindInt against the side-to-centre-front line, and
                    ' the left one is set from the apex with the right leg's length.
                    Locate(FUDartPoint, WaistRightDart, 10, WaistRightDart)
                    FindInt(FUDartPoint, WaistRightDart, FMidSideWaist, CfWaistPt, WaistRightDart)
                    LegLength = LINELENGTH(FUDartPoint, WaistRightDart)

                    Locate(FUDartPoint, WaistLeftDart, LegLength, WaistLeftDart)

                    AddLineBP(FMidSideWaist, WaistLeftDart)
                    AddLineBP(WaistRightDart, CfWaistPt)
                    AddLineBP(WaistLeftDart, WaistRightDart)

                    gdFWaistLength = LINELENGTH(FMidSideWaist, WaistLeftDart) + LINELENGTH(WaistRightDart, CfWaistPt)

                End If

        End Select

        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength
        ' Called without the ULength and dart count checks that EmpireFrontWaistline makes.
        EmpireFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

        gdpEmpireFRDart.X = WaistRightDart.X
        gdpEmpireFRDart.Y = WaistRightDart.Y

    End Sub

    ''' <summary>
    ''' Back counterpart of EmpireFrontWaistline on layer 104. Centre back sits at X -gdBodyWidth,
    ''' and P1, the left dart point, is the one joined to centre back and re-found on a peaked or
    ''' dropped waist, while P0 joins the side.
    ''' </summary>
    Friend Sub EmpireBackWaistline()

        Dim P0, P1 As Point2d

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        Select Case giBBodySide
            Case 0 '    ******   right side *****
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y
                P0.X = gdpEmpireBRDart.X
                P0.Y = gdpEmpireBRDart.Y
                P1.X = gdpEmpireBLDart.X
                P1.Y = gdpEmpireBLDart.Y

            Case 1 '    ******   left side   *******
                ' The left back mirrors about centre back at -gdBodyWidth rather than about zero,
                ' so X becomes -(2 * gdBodyWidth - |X|): with gdBodyWidth 10 a point at -3, 7 from
                ' centre back, lands at -17, 7 past it.
                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y
                P0.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                P0.Y = gdpEmpireBRDart.Y
                P1.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                P1.Y = gdpEmpireBLDart.Y

        End Select

        ' Zero distance means no dart opening, as on the front.
        Dim LegDistance As Double = LINELENGTH(P0, P1)
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength

        Select Case udtStyle.BWaistStyle

            Case eWaistStyle.eNaturalWaist

                If LegDistance = 0 Then
                    '****  No waist leg ****
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdBWaistLength = LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    '****  Waist leg present  ****
                    AddLineBP(CbWaistPt, P1)
                    LegLength = LINELENGTH(CbWaistPt, P1)
                    AddLineBP(P0, BMidSideWaist)
                    gdBWaistLength = LINELENGTH(P0, BMidSideWaist) + LegLength
                    AddLineBP(P0, P1)
                End If

            Case eWaistStyle.eBackPeaked, eWaistStyle.eBackDropped

                If LegDistance = 0 Then
                    '****  No waist leg ****
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdBWaistLength = LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    '****  Waist leg present  ****
                    CbWaistPt.X = -gdBodyWidth
                    CbWaistPt.Y = BackFinLength

                    ' P1 is re-found on the line from side to centre back, and P0 is then set from
                    ' the apex with the same leg length.
                    Locate(BUDartPoint, P1, 10, P1)
                    FindInt(BUDartPoint, P1, BMidSideWaist, CbWaistPt, P1)
                    LegLength = LINELENGTH(BUDartPoint, P1)

                    Locate(BUDartPoint, P0, LegLength, P0)

                    AddLineBP(BMidSideWaist, P0)
                    AddLineBP(CbWaistPt, P1)
                    ' LegLength is reused here for the centre back segment, replacing the
                    ' apex-to-P1 length once P0 has been placed, and this is the value added into
                    ' the back length.
                    LegLength = LINELENGTH(CbWaistPt, P1)
                    AddLineBP(P1, P0)

                    gdBWaistLength = LINELENGTH(BMidSideWaist, P0) + LegLength

                End If 'no waist leg
        End Select 'back waistline style

        gdEmpireBWaistLength = gdBWaistLength
        gdBStWaistLen = gdBWaistLength
        ' ULength 1 uses SheathBackWaistDarts; other lengths draw the straight back dart through
        ' EmpireBackWaistDarts. Nothing is drawn without back torso darts.
        If udtStyle.ULength = 1 Then
            If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        Else
            If udtStyle.NumBTorsoDarts > 0 Then EmpireBackWaistDarts(BUDartPoint, P0, P1)
        End If

        ' Stores the moved back points, mirrored on the left side, for the next routine that reads
        ' these globals.
        gdpEmpireBRDart.X = P0.X
        gdpEmpireBRDart.Y = P0.Y
        gdpEmpireBLDart.X = P1.X
        gdpEmpireBLDart.Y = P1.Y

    End Sub
    ''' <summary>
    ''' Draws the front waist split at two princess seam points instead of a dart, with every point
    ''' except centre front lowered by udtSetting.Blousing. The centre-front panel goes on layer 100
    ''' and the side-front panel on layer 102, and the routine ends on layer 100. There is no
    ''' zero-opening check, so both seam points are always used.
    ''' </summary>
    Friend Sub EmpirePrincessFrontWaistline(ByVal LeftDartPt As Point2d, ByVal RightDartPt As Point2d)

        Dim P0, P1 As Point2d
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Select Case giFBodySide
            Case 0 'right side

                FMidSideWaist.X = gdpFSideWaist.X
                ' With a natural waist and a ULength other than 2 or 3, GetEmpireFinLength puts
                ' centre front at minus Blousing, so it drops by the same amount as these points.
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing
                P0.X = gdpEmpireFRDart.X
                P0.Y = gdpEmpireFRDart.Y - udtSetting.Blousing

                P1.X = gdpEmpireFLDart.X
                P1.Y = gdpEmpireFLDart.Y - udtSetting.Blousing

            Case 1 'left side

                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing
                P0.X = -gdpEmpireFRDart.X
                P0.Y = gdpEmpireFRDart.Y - udtSetting.Blousing

                P1.X = -gdpEmpireFLDart.X
                P1.Y = gdpEmpireFLDart.Y - udtSetting.Blousing

        End Select

        Select Case udtStyle.FWaistStyle

            Case eWaistStyle.eNaturalWaist

                '****  No waist leg ****
                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(CfWaistPt, P0)

                ' For the D1103-W style the seam lines from the passed points to the waist are
                ' skipped; the waist pieces and circle markings are still drawn.
                If udtStyle.StyleName <> "D1103-W" Then AddLineBP(RightDartPt, P0)
                CircleMarking(P0)

                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                If udtStyle.StyleName <> "D1103-W" Then AddLineBP(LeftDartPt, P1)
                CircleMarking(P1)

                AddLineBP(P1, FMidSideWaist)
                ' Counts the two waist pieces only, leaving out the span between the seam points
                ' P0 and P1.
                gdFWaistLength = LINELENGTH(P1, FMidSideWaist) + LINELENGTH(CfWaistPt, P0)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

            Case eWaistStyle.eFrontPeaked, eWaistStyle.eFrontDropped

                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength

                ' P0 is re-found on the side-to-centre-front line and P1 set from the apex with
                ' the same leg length, as in EmpireFrontWaistline.
                Locate(FUDartPoint, P0, 10, P0)
                FindInt(FUDartPoint, P0, FMidSideWaist, CfWaistPt, P0)
                LegLength = LINELENGTH(FUDartPoint, P0)

                Locate(FUDartPoint, P1, LegLength, P1)

                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)

                ' For 19th Mid Gown 2 the side-front piece is an arc from the side waist through a
                ' point 0.25 to the right of it to P1 rather than a straight line.
                Select Case udtStyle.StyleName
                    Case "19th Mid Gown 2"
                        dpP0.X = FMidSideWaist.X + 0.25
                        dpP0.Y = FMidSideWaist.Y
                        AddArcBP(FMidSideWaist, dpP0, P1)  'it's MRMKPCK, but resembles a circle
                    Case Else
                        AddLineBP(FMidSideWaist, P1)
                End Select
                AddLineBP(LeftDartPt, P1)
                CircleMarking(P1)

                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

                AddLineBP(RightDartPt, P0)

                CircleMarking(P0)

                AddLineBP(P0, CfWaistPt)

                gdFWaistLength = LINELENGTH(FMidSideWaist, P1) + LINELENGTH(P0, CfWaistPt)

        End Select

        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength

        ' Sheath darts are drawn only for ULength 1 when the centre front fin is exactly zero, as
        ' with a natural waist and zero Blousing, and only with more than one front torso dart.
        If udtStyle.ULength = 1 And FrontFinLength = 0 Then
            If udtStyle.NumFTorsoDarts > 1 Then SheathFrontWaistDarts()
        End If

        ' The globals receive the lowered points, so a later call that reads them subtracts
        ' Blousing again.
        gdpEmpireFRDart.X = P0.X
        gdpEmpireFRDart.Y = P0.Y
        gdpEmpireFLDart.X = P1.X
        gdpEmpireFLDart.Y = P1.Y

    End Sub
    ''' <summary>
    ''' Back counterpart of EmpirePrincessFrontWaistline with centre back at -gdBodyWidth; the panel
    ''' next to centre back goes on layer 104 and the side-back panel on layer 105. Seam lines run
    ''' from the waist points to the back dart apex BUDartPoint rather than to points passed in.
    ''' </summary>
    Friend Sub EmpirePrincessBackWaistline()

        Dim P0, P1 As Point2d
        Dim NewCb As Double
        NewCb = udtMeas.Cf / 3 * 2

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        Select Case giBBodySide

            Case 0 '    ******   right side *****
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing

                P0.X = gdpEmpireBRDart.X
                P0.Y = gdpEmpireBRDart.Y - udtSetting.Blousing

                P1.X = gdpEmpireBLDart.X
                P1.Y = gdpEmpireBLDart.Y - udtSetting.Blousing

            Case 1 '    ******   left side   *******

                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing

                P0.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                P0.Y = gdpEmpireBRDart.Y - udtSetting.Blousing

                P1.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                P1.Y = gdpEmpireBLDart.Y - udtSetting.Blousing

        End Select

        Select Case udtStyle.BWaistStyle
            Case eWaistStyle.eNaturalWaist
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = BackFinLength

                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(CbWaistPt, P1)
                If udtStyle.StyleName <> "D1103-W" Then AddLineBP(BUDartPoint, P1)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                If udtStyle.StyleName <> "D1103-W" Then AddLineBP(BUDartPoint, P0)

                AddLineBP(P0, BMidSideWaist)


                gdBWaistLength = LINELENGTH(P0, BMidSideWaist) + LINELENGTH(CbWaistPt, P1)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

            Case eWaistStyle.eBackPeaked, eWaistStyle.eBackDropped

                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = BackFinLength

                ' P1 is re-found on the side-to-centre-back line and P0 set from the apex with the
                ' same leg length.
                Locate(BUDartPoint, P1, 10, P1)
                FindInt(BUDartPoint, P1, BMidSideWaist, CbWaistPt, P1)
                LegLength = LINELENGTH(BUDartPoint, P1)

                Locate(BUDartPoint, P0, LegLength, P0)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                ' For 19th Mid Gown 2 the side-back piece is an arc through a point 0.25 to the
                ' left of the side waist, the mirror of the front offset.
                Select Case udtStyle.StyleName
                    Case "19th Mid Gown 2"
                        dpP0.X = BMidSideWaist.X - 0.25
                        dpP0.Y = BMidSideWaist.Y
                        AddArcBP(BMidSideWaist, dpP0, P0) 'it's MRMKPCK, but resembles a circle
                    Case Else
                        AddLineBP(P0, BMidSideWaist)
                End Select
                ' D1103-W joins P0 and P1 to the dart globals instead of the apex; those still
                ' hold the values read at the start, not lowered or mirrored, because they are
                ' only overwritten at the end.
                If udtStyle.StyleName <> "D1103-W" Then AddLineBP(P0, BUDartPoint)
                If udtStyle.StyleName = "D1103-W" Then AddLineBP(P0, gdpEmpireBRDart)

                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                If udtStyle.StyleName <> "D1103-W" Then AddLineBP(P1, BUDartPoint)
                If udtStyle.StyleName = "D1103-W" Then AddLineBP(P1, gdpEmpireBLDart)

                AddLineBP(CbWaistPt, P1)

                gdBWaistLength = LINELENGTH(BMidSideWaist, P0) + LINELENGTH(P1, CbWaistPt)

        End Select 'back waist style

        gdEmpireBWaistLength = gdBWaistLength
        gdBStWaistLen = gdBWaistLength
        ' Same rule as the front: sheath darts only for ULength 1 with a zero back fin and more
        ' than one back torso dart.
        If udtStyle.ULength = 1 And BackFinLength = 0 Then
            If udtStyle.NumBTorsoDarts > 1 Then SheathBackWaistDarts()
        End If

        gdpEmpireBRDart.X = P0.X
        gdpEmpireBRDart.Y = P0.Y
        gdpEmpireBLDart.X = P1.X
        gdpEmpireBLDart.Y = P1.Y

    End Sub
    ''' <summary>
    ''' Draws the front dart between the apex and the two waist points, the shape picked by garment
    ''' type, upper length and dart shape. Brassieres and camisoles with ULength 2 or 3 get straight
    ''' legs whatever FDartShape is; every other case follows FDartShape: shaped draws one arc
    ''' across the dart mouth, curved bends each leg, anything else draws straight legs, and all but
    ''' the shaped case add a centre line from the waist midpoint to the apex.
    ''' </summary>
    Friend Sub EmpireFrontWaistDarts(ByVal FUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)

        ' WaistDartCenter is module-level, so the shaped case below overwrites the stored
        ' midpoint.
        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

        Select Case giGarmentType
            Case eGarmentType.eBrassiere, eGarmentType.eCamisole
                Select Case udtStyle.ULength

                    Case 2, 3
                        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
                        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)
                        DrawDartLeg(WaistDartCenter, FUDartPoint)
                        Exit Select

                    Case Else
                        Select Case udtStyle.FDartShape
                            Case eDartShape.eShaped

                                ' Locate, given the apex and -0.25, rewrites the centre, which
                                ' then serves as the middle point of the arc from the left to the
                                ' right waist point; no legs are drawn.
                                Locate(WaistDartCenter, FUDartPoint, -0.25, WaistDartCenter)
                                AddArcBP(WaistLeftDart, WaistDartCenter, WaistRightDart)
                                Exit Select
                            Case eDartShape.eCurved

                                ' Each leg's midpoint is shifted 0.25 in X, plus for the right leg
                                ' and minus for the left, and passed as the middle point of that
                                ' curved leg.
                                LocateMid(WaistRightDart, FUDartPoint, dpP2)
                                dpP2.X = dpP2.X + 0.25
                                DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                                LocateMid(WaistLeftDart, FUDartPoint, dpP2)
                                dpP2.X = dpP2.X - 0.25
                                DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                                DrawDartLeg(WaistDartCenter, FUDartPoint)
                                Exit Select

                            Case Else
                                DrawWaistDartLeg(FUDartPoint, WaistRightDart)
                                DrawWaistDartLeg(FUDartPoint, WaistLeftDart)
                                DrawDartLeg(WaistDartCenter, FUDartPoint)

                        End Select
                End Select
            ' All other garment types follow the same dart shape choice as the Case Else above,
            ' whatever ULength is.
            Case Else
                Select Case udtStyle.FDartShape
                    Case eDartShape.eShaped

                        Locate(WaistDartCenter, FUDartPoint, -0.25, WaistDartCenter)
                        AddArcBP(WaistLeftDart, WaistDartCenter, WaistRightDart)
                        Exit Select
                    Case eDartShape.eCurved

                        LocateMid(WaistRightDart, FUDartPoint, dpP2)
                        dpP2.X = dpP2.X + 0.25
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                        LocateMid(WaistLeftDart, FUDartPoint, dpP2)
                        dpP2.X = dpP2.X - 0.25
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                        DrawDartLeg(WaistDartCenter, FUDartPoint)
                        Exit Select

                    Case Else
                        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
                        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)
                        DrawDartLeg(WaistDartCenter, FUDartPoint)

                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Back darts are always straight: two legs from the apex to the waist points and a centre line
    ''' from their midpoint, with no garment or shape choice.
    ''' </summary>
    Friend Sub EmpireBackWaistDarts(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)

        WaistDartCenter = LocateMid1(WaistLeftDart, WaistRightDart)

        DrawDartLeg(BUDartPoint, WaistRightDart)
        DrawDartLeg(BUDartPoint, WaistLeftDart)
        DrawDartLeg(WaistDartCenter, BUDartPoint)
    End Sub

    ''' <summary>
    ''' Draws the front waist as one straight line from centre front to the side, with no darts or
    ''' seams, and stores its length in all three front length globals. ULength 3 ends at the empire
    ''' side waist point and any other length at the regular side waist; the left side negates X.
    ''' </summary>
    Friend Sub CurvesEmpireFrontWaistline()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        Dim fWaistPt As Point2d
        Select Case udtStyle.ULength

            Case 3
                If giFBodySide = 1 Then
                    fWaistPt.X = -gdpEmpireFSideWaist.X
                Else
                    fWaistPt.X = gdpEmpireFSideWaist.X
                End If
                fWaistPt.Y = gdpEmpireFSideWaist.Y
            Case Else
                If giFBodySide = 1 Then
                    fWaistPt.X = -gdpFSideWaist.X
                Else
                    fWaistPt.X = gdpFSideWaist.X
                End If
                fWaistPt.Y = gdpFSideWaist.Y
        End Select

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength

        AddLineBP(CfWaistPt, fWaistPt)

        gdFWaistLength = LINELENGTH(CfWaistPt, fWaistPt)
        gdEmpireFWaistLength = LINELENGTH(CfWaistPt, fWaistPt)

        gdFStWaistLen = gdEmpireFWaistLength

    End Sub
    ''' <summary>
    ''' Back counterpart of CurvesEmpireFrontWaistline: one line from an indented centre back to the
    ''' side point chosen by ULength, mirrored about centre back on the left side.
    ''' </summary>
    Friend Sub CurvesEmpireBackWaistline()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        GetEmpireFinLength(FrontFinLength, BackFinLength)

        Dim bWaistPt As Point2d
        Select Case udtStyle.ULength

            Case 3
                If giBBodySide = 1 Then
                    bWaistPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBSideWaist.X) + gdBodyWidth)
                Else
                    bWaistPt.X = gdpEmpireBSideWaist.X
                End If
                bWaistPt.Y = gdpEmpireBSideWaist.Y
            Case Else
                If giBBodySide = 1 Then
                    bWaistPt.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                Else
                    bWaistPt.X = gdpBSideWaist.X
                End If
                bWaistPt.Y = gdpBSideWaist.Y
        End Select


        ' Centre back is moved toward the side by gdCbIndent: gdBodyWidth 10 and an indent of 0.5
        ' put it at X -9.5, where the other back routines use -10.
        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = BackFinLength

        AddLineBP(CbWaistPt, bWaistPt)

        gdBWaistLength = LINELENGTH(CbWaistPt, bWaistPt)
        gdEmpireBWaistLength = gdBWaistLength

        gdBStWaistLen = gdEmpireBWaistLength


    End Sub
    ''' <summary>
    ''' Princess front without circle markings, style exceptions or sheath darts. The side end is
    ''' chosen by ULength as in CurvesEmpireFrontWaistline and is not lowered by Blousing, while the
    ''' seam points are.
    ''' </summary>
    Friend Sub CurvesEmpirePrincessFrontWaistline(ByVal LeftDartPt As Point2d, ByVal RightDartPt As Point2d)

        Dim P0, P1 As Point2d
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Select Case giFBodySide

            Case 0 'right side

                P0.X = gdpEmpireFRDart.X
                P0.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                P1.X = gdpEmpireFLDart.X
                P1.Y = gdpEmpireFLDart.Y - udtSetting.Blousing

            Case 1 'left side

                P0.X = -gdpEmpireFRDart.X
                P0.Y = gdpEmpireFRDart.Y - udtSetting.Blousing

                P1.X = -gdpEmpireFLDart.X
                P1.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
        End Select
        Dim fSideWaistpt As Point2d
        Select Case udtStyle.ULength

            Case 3
                If giFBodySide = 1 Then
                    fSideWaistpt.X = -gdpEmpireFSideWaist.X
                Else
                    fSideWaistpt.X = gdpEmpireFSideWaist.X
                End If
                fSideWaistpt.Y = gdpEmpireFSideWaist.Y
            Case Else
                If giFBodySide = 1 Then
                    fSideWaistpt.X = -gdpFSideWaist.X
                Else
                    fSideWaistpt.X = gdpFSideWaist.X
                End If
                fSideWaistpt.Y = gdpFSideWaist.Y
        End Select

        Select Case udtStyle.FWaistStyle
            Case eWaistStyle.eNaturalWaist
                '****  No waist leg ****
                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(CfWaistPt, P0)

                AddLineBP(RightDartPt, P0)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(LeftDartPt, P1)
                AddLineBP(P1, fSideWaistpt)

                gdFWaistLength = LINELENGTH(P1, fSideWaistpt) + LINELENGTH(CfWaistPt, P0)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

            Case eWaistStyle.eFrontPeaked, eWaistStyle.eFrontDropped
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength

                Locate(FUDartPoint, P0, 10, P0)
                ' P0 is re-found against the line from this side point to centre front, then P1 is
                ' set from the apex with the same leg length.
                FindInt(FUDartPoint, P0, fSideWaistpt, CfWaistPt, P0)
                LegLength = LINELENGTH(FUDartPoint, P0)

                Locate(FUDartPoint, P1, LegLength, P1)

                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)

                AddLineBP(fSideWaistpt, P1)
                AddLineBP(LeftDartPt, P1)

                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

                AddLineBP(RightDartPt, P0)
                AddLineBP(P0, CfWaistPt)

                gdFWaistLength = LINELENGTH(fSideWaistpt, P1) + LINELENGTH(P0, CfWaistPt)

        End Select

        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength

        gdpEmpireFRDart.X = P0.X
        gdpEmpireFRDart.Y = P0.Y
        gdpEmpireFLDart.X = P1.X
        gdpEmpireFLDart.Y = P1.Y

    End Sub
    ''' <summary>
    ''' Princess back with centre back indented by gdCbIndent and the side point chosen by ULength,
    ''' unlowered, while the seam points drop by Blousing; seam lines run to the back apex.
    ''' </summary>
    Friend Sub CurvesEmpirePrincessBackWaistline()

        Dim P0, P1 As Point2d
        Dim Cb As Double
        Cb = udtMeas.Cb / 2
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Select Case giBBodySide

            Case 0    '       ******   right side *****


                P0.X = gdpEmpireBRDart.X
                P0.Y = gdpEmpireBRDart.Y - udtSetting.Blousing

                P1.X = gdpEmpireBLDart.X
                P1.Y = gdpEmpireBLDart.Y - udtSetting.Blousing


            Case 1 '          ******   left side   *******

                P0.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                P0.Y = gdpEmpireBRDart.Y - udtSetting.Blousing

                P1.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                P1.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
        End Select


        Dim bSideWaistPt As Point2d
        Select Case udtStyle.ULength

            Case 3
                If giBBodySide = 1 Then
                    bSideWaistPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBSideWaist.X) + gdBodyWidth)
                Else
                    bSideWaistPt.X = gdpEmpireBSideWaist.X
                End If
                bSideWaistPt.Y = gdpEmpireBSideWaist.Y
            Case Else
                If giBBodySide = 1 Then
                    bSideWaistPt.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                Else
                    bSideWaistPt.X = gdpBSideWaist.X
                End If
                bSideWaistPt.Y = gdpBSideWaist.Y
        End Select


        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = BackFinLength



        Select Case udtStyle.BWaistStyle

            Case eWaistStyle.eNaturalWaist
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(CbWaistPt, P1)
                AddLineBP(BUDartPoint, P1)
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(BUDartPoint, P0)
                AddLineBP(P0, bSideWaistPt)

                gdBWaistLength = LINELENGTH(P0, bSideWaistPt) + LINELENGTH(CbWaistPt, P1)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

            Case eWaistStyle.eBackPeaked, eWaistStyle.eBackDropped


                ' P1 is re-found on the line from side to the indented centre back, then P0 is set
                ' from the apex with the same leg length.
                Locate(BUDartPoint, P1, 10, P1)
                FindInt(BUDartPoint, P1, bSideWaistPt, CbWaistPt, P1)
                LegLength = LINELENGTH(BUDartPoint, P1)

                Locate(BUDartPoint, P0, LegLength, P0)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)

                AddLineBP(P0, bSideWaistPt)
                AddLineBP(P0, BUDartPoint)
                ' P0 is also joined to gdpEmpireBRDart as it stood before this call, since the
                ' global is only overwritten at the end.
                AddLineBP(P0, gdpEmpireBRDart)

                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

                AddLineBP(P1, BUDartPoint)
                AddLineBP(CbWaistPt, P1)

                gdBWaistLength = LINELENGTH(bSideWaistPt, P0) + LINELENGTH(P1, CbWaistPt)

        End Select 'back waist style

        gdEmpireBWaistLength = gdBWaistLength

        gdBStWaistLen = gdEmpireBWaistLength

        ' Stores the lowered, mirrored points, so a later call reading them subtracts Blousing
        ' again.
        gdpEmpireBRDart.X = P0.X
        gdpEmpireBRDart.Y = P0.Y
        gdpEmpireBLDart.X = P1.X
        gdpEmpireBLDart.Y = P1.Y


    End Sub

End Module
