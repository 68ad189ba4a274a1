''' <summary>
''' Drafts the hemline of a gored lining front in CAD. It draws the front piece's dart leg and hem
''' on layer 100, then the side piece's dart leg, side seam and hem on layer 102. One sub handles a
''' straight side seam and the other a side seam swung out by HemFlare. Both take the fin length,
''' hem allowance, hip and dart width from other modules and place the dart legs around FacingWidth
''' on the waist line Y = 0. The module-level points are scratch space that each sub fills before it
''' reads them. Each sub picks its shapes by udtStyleText.HemShape and stores the side piece's hem
''' length in gdFHemline.
''' </summary>
Module modLiningHemlines

    ''' <summary>
    ''' These fields are shared by both subs. Every field that is read is first assigned in the same
    ''' call, so no value carries over from one call to the next.
    ''' </summary>
    Private WaistLeftDart As modStructures.Point2d
    Private WaistRightDart As modStructures.Point2d

    Private dDartWidth As Double
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    Private LDartPoint As modStructures.Point2d
    Private HemAllowance As Double
    Private LegLength As Double
    Private dAngle As Double

    Private FSideHem As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d

    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    Private FinLength As Double
    Private FHip As Double
    Private BHip As Double

    ''' <summary>
    ''' FArmDepth is the top of the side seam. ArmscyeTop is used only as the pivot for the tummy
    ''' adjustment.
    ''' </summary>
    Friend Sub LiningGoredStraightHemlineFront(ByVal FArmDepth As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d)

        ' FinLength and HemAllowance are written only by this call, and FHip only by GetHip. The
        ' hem lies at Y = FinLength and the side seam at X = -FHip.
        modDrawTorso.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)

        FSideHem.X = -FHip
        FSideHem.Y = FinLength

        dDartWidth = modDartCalculations.GetMenFrontDartWidth()
        ' With two darts the intake is doubled before it is split around FacingWidth. For example,
        ' 0.5 becomes 1.0.
        If modStructures.udtStyle.NumFTorsoDarts = 2 Then dDartWidth = dDartWidth * 2.0#

        ' The two dart legs sit dDartWidth either side of -FacingWidth. With FacingWidth 3 and
        ' dDartWidth 1, the right leg is at X = -2 and the left leg at X = -4.
        WaistRightDart.X = -(modStructures.udtSetting.FacingWidth - dDartWidth)
        WaistRightDart.Y = 0.0#

        WaistLeftDart.X = -(modStructures.udtSetting.FacingWidth + dDartWidth)
        WaistLeftDart.Y = 0.0#

        LDartPoint.X = -modStructures.udtSetting.FacingWidth
        ' Both legs meet at the hem, raised by CfExtension, so the gore seam is one dart running
        ' the full length.
        LDartPoint.Y = FinLength - modStructures.udtSetting.CfExtension

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' This point, 0.25 below the dart point, is the middle argument that shapes the curved leg
        ' when there are darts.
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25

        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistRightDart, LDartPoint)

            Case Else
                AddArcBP(WaistRightDart, dpP1, LDartPoint)

        End Select

        modMarkings.FilledRectangleMarking(WaistRightDart)

        ' The front piece's hem runs from X = 0, or from X = -3 for Round Front, to the dart
        ' point. Only the default shape gets seam and hem allowance lines.
        Select Case modStructures.udtStyleText.HemShape
            Case "Round Front"
                dpP0.X = -3.0#
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                AddLineBP(dpP0, LDartPoint)

            Case Else
                dpP0.X = 0.0#
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                modMarkings.DrawHemline(dpP0, LDartPoint)

                If modStructures.udtSetting.SeamAll > 0.0# Then
                    ' The allowance sits outside the dart seam, at LDartPoint.X - SeamAll. For
                    ' example, -3 - 0.5 = -3.5.
                    dpP0.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)

                    dpP0.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0.0#
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)
                End If

        End Select

        ' The rest of the sub draws the side piece on its own layer and colour.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The front hem branch may have overwritten dpP1, so the arc's middle point is rebuilt.
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25

        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistLeftDart, LDartPoint)

            Case Else
                AddArcBP(WaistLeftDart, dpP1, LDartPoint)

        End Select

        modMarkings.FilledRectangleMarking(WaistLeftDart)

        Select Case modStructures.udtStyleText.HemShape
            Case "Round Side"
                ' Round Side drops the side corner 3 below the hem and rounds it into a hem line
                ' that starts 3 in from the side.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3.0#
                ' The side seam is drawn here only when WaistFit is 3.
                If modStructures.udtStyle.WaistFit = 3 Then AddLineBP(FArmDepth, FSideHem)

                dpP0.X = FSideHem.X + 3.0#
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                AddArcBP(dpP0, dpP1, FSideHem)

                dpP1.X = FSideHem.X + 3.0#
                dpP1.Y = FinLength
                AddLineBP(LDartPoint, dpP1)

                modMarkings.RectangleMarking(FSideHem)

            ' FSideHem still holds (-FHip, FinLength) from the start of the sub.
            Case "Round Front"
                If modStructures.udtStyle.WaistFit = 3 Then AddLineBP(FArmDepth, FSideHem)

                If modStructures.udtSetting.CfExtension > 0.0# Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modFunctionCalls.AddArcBP(FSideHem, dpP1, dpP0)
                    ' The hem length is the side-hem chord plus the distance from center front to
                    ' the dart seam. For example, with FHip 10, LDartPoint.X -3 and no extension,
                    ' this gives 7 + 3 = 10.
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength
                    AddLineBP(FSideHem, dpP1)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                End If

            Case Else
                FSideHem.X = -FHip
                FSideHem.Y = FinLength

                ' The side hem is swung about ArmscyeTop by -gdBellyAdjAngle at a constant
                ' distance. Locate then places it from FArmDepth using gdFSideseamLength, and the
                ' result is written back into FSideHem.
                If modStructures.udtSetting.TummyAdj > 0.0# Then
                    LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                    LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
                    Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
                End If

                If modStructures.udtStyle.WaistFit = 3 Then AddLineBP(FArmDepth, FSideHem)

                ' If the hem ends are at different heights, because of the center-front extension
                ' or the tummy swing, the hem is drawn as a curve through a point 0.25 outside the
                ' dart point rather than as a straight line.
                If modStructures.udtSetting.CfExtension > 0.0# Or modStructures.udtSetting.TummyAdj > 0.0# Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modMarkings.DrawHemlineCurve(FSideHem, dpP1, dpP0)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                Else
                    modMarkings.DrawHemline(FSideHem, LDartPoint)
                    gdFHemline = LINELENGTH(FSideHem, LDartPoint) + -LDartPoint.X
                End If

                ' The allowance lines follow the same curved or straight choice as the hemline
                ' above. In the curved case they start at FSideHem.Y, which the tummy swing may
                ' have moved away from FinLength.
                If modStructures.udtSetting.SeamAll > 0.0# Then
                    If modStructures.udtSetting.CfExtension > 0.0# Or modStructures.udtSetting.TummyAdj > 0.0# Then
                        ' The side piece's allowances mirror the front's: plus SeamAll at the dart
                        ' seam, minus at the side seam.
                        dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP0.Y = FSideHem.Y
                        dpP1.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP1.Y = FSideHem.Y - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)

                        dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP0.Y = FSideHem.Y - HemAllowance
                        dpP1.X = LDartPoint.X
                        dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                        dpP2.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP2.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                        modMarkings.DrawHemlineCurve(dpP0, dpP1, dpP2)

                        dpP0.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                        dpP1.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)

                    Else
                        ' This is the straight case: a side allowance, a hem allowance line
                        ' across, and a dart seam allowance, forming a rectangle band.
                        dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)

                        dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)

                        dpP0.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The side hem is rotated about FArmDepth by the HemFlare angle. Round Side undoes this
    ''' rotation.
    ''' </summary>
    Friend Sub LiningGoredFlaredHemlineFront(ByVal FArmDepth As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        modDrawTorso.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)

        ' FSideWaist, 0.5 outside the armhole depth, is used only by the Shirt Tail side curve.
        FSideWaist.X = FArmDepth.X + 0.5
        FSideWaist.Y = 0.0#

        ' Here the dart width is used as returned, whatever NumFTorsoDarts is.
        dDartWidth = modDartCalculations.GetMenFrontDartWidth()

        WaistRightDart.X = -(modStructures.udtSetting.FacingWidth - dDartWidth)
        WaistRightDart.Y = 0.0#

        WaistLeftDart.X = -(modStructures.udtSetting.FacingWidth + dDartWidth)
        WaistLeftDart.Y = 0.0#

        LDartPoint.X = -modStructures.udtSetting.FacingWidth
        LDartPoint.Y = FinLength - modStructures.udtSetting.CfExtension

        ' FHip is read from the hip measurements at the start of this sub.
        FSideHem.X = -FHip
        FSideHem.Y = FinLength

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = modStructures.udtMeas.Cf

        ' HemFlare becomes an angle, using the center-front line from (0, 0) to (0, udtMeas.Cf) as
        ' the reference.
        dAngle = INCHtoRAD(dpP0, dpP1, modStructures.udtSetting.HemFlare)

        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25

        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistRightDart, LDartPoint)

            Case Else
                AddArcBP(WaistRightDart, dpP1, LDartPoint)

        End Select

        modMarkings.FilledRectangleMarking(WaistRightDart)

        Select Case modStructures.udtStyleText.HemShape
            ' Shirt Tail slopes from the extended center front down to the unextended hem at the
            ' dart seam.
            Case "Shirt Tail"
                dpP0.X = 0.0#
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                dpP1.X = LDartPoint.X
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)

            ' Weskit makes a point 1.5 above the hem at X = -FacingWidth, which is the dart seam's
            ' X. It joins that point to center front and to the dart point.
            Case "Weskit"
                dpP0.X = -modStructures.udtSetting.FacingWidth
                dpP0.Y = FinLength - 1.5
                dpP1.X = 0.0#
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)
                AddLineBP(dpP0, LDartPoint)

            Case "Round Front"
                dpP0.X = -3.0#
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                AddLineBP(dpP0, LDartPoint)

            ' Both Round Side and the default shape come through here, so gdHemLength is always
            ' fresh before the default side branch adds it to gdFHemline.
            Case Else
                dpP0.X = 0.0#
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                modMarkings.DrawHemline(dpP0, LDartPoint)
                gdHemLength = LINELENGTH(dpP0, LDartPoint)
        End Select

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The hem branch may have overwritten dpP1, so it is rebuilt for the left leg's arc.
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25

        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistLeftDart, LDartPoint)

            Case Else
                AddArcBP(WaistLeftDart, dpP1, LDartPoint)

        End Select

        modMarkings.FilledRectangleMarking(WaistLeftDart)

        ' The side seam keeps its length, and its hem end swings out by dAngle.
        LegLength = LINELENGTH(FSideHem, FArmDepth)
        LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

        Select Case modStructures.udtStyleText.HemShape
            ' The shirt-tail curve is built from fractions of the waist-to-hem drop at
            ' FSideWaist.X. With FinLength 30, the drop is 30 and Locate is given 10. P0 then
            ' moves to FArmDepth.X, and dpP2 takes P2's X, midway between the dart seam and
            ' FSideWaist, with P1's height.
            Case "Shirt Tail"
                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(FSideWaist, dpP1)
                Locate(dpP1, FSideWaist, LegLength / 3.0#, P0)
                P0.X = FArmDepth.X

                LegLength = LINELENGTH(dpP1, P0)
                Locate(dpP1, FSideWaist, LegLength / 2.0#, P1)

                dpP0.X = LDartPoint.X
                dpP0.Y = FinLength
                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(dpP0, dpP1)
                Locate(dpP0, dpP1, LegLength / 2.0#, P2)

                dpP2.X = P2.X
                dpP2.Y = P1.Y
                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = FinLength
                AddArcBP(dpP2, dpP1, LDartPoint)

                dpP0.X = P0.X + 0.25
                dpP0.Y = P0.Y
                AddArcBP(P0, dpP0, dpP2)

                ' P1 is reused as a point 2 from the flared side hem toward FArmDepth, lifted to
                ' P0's height. The side seam runs through it into the curve.
                Locate(FSideHem, FArmDepth, 2.0#, P1)
                P1.Y = P0.Y
                AddLineBP(FArmDepth, P1)
                AddLineBP(P1, P0)

            Case "Weskit"
                AddLineBP(FArmDepth, FSideHem)

                ' The side hem curves from the weskit point, through a point 0.25 outside and
                ' 0.125 lower, to the flared side corner.
                dpP0.X = -modStructures.udtSetting.FacingWidth
                dpP0.Y = FinLength - 1.5
                dpP1.X = -(modStructures.udtSetting.FacingWidth + 0.25)
                dpP1.Y = FinLength - 1.375
                AddArcBP(dpP0, dpP1, FSideHem)
                AddLineBP(dpP0, LDartPoint)

            Case "Round Side"
                ' FSideHem is reset to the unflared side X, 3 below the hem, so the flare from
                ' LinePt is discarded for this shape.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3.0#
                AddLineBP(FSideHem, FArmDepth)

                dpP0.X = FSideHem.X + 3.0#
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                AddArcBP(dpP0, dpP1, FSideHem)

                dpP1.X = FSideHem.X + 3.0#
                dpP1.Y = FinLength
                AddLineBP(LDartPoint, dpP1)

                modMarkings.RectangleMarking(FSideHem)

            Case "Round Front"
                AddLineBP(FSideHem, FArmDepth)

                ' This matches Round Front in the straight sub, but it uses the flared FSideHem.
                If modStructures.udtSetting.CfExtension > 0.0# Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    AddArcBP(FSideHem, dpP1, dpP0)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength
                    AddLineBP(FSideHem, dpP1)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                End If

            Case Else
                AddLineBP(FArmDepth, FSideHem)

                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = LDartPoint.Y
                modMarkings.DrawHemlineCurve(FSideHem, dpP1, LDartPoint)
                ' gdFHemline is the arc length of the side hem curve plus the front piece's hem
                ' length stored earlier.
                gdFHemline = LENGTHOFARC(FSideHem, dpP1, LDartPoint) + gdHemLength

                If modStructures.udtSetting.SeamAll > 0.0# Then
                    ' LDartPoint is passed for two parameters.
                    DrawMenFlaredGoredFrontHemline(WaistRightDart, _
                                                        WaistLeftDart, _
                                                        FArmDepth, LDartPoint, LDartPoint, _
                                                        FSideHem, FinLength)
                End If
        End Select

    End Sub

End Module
