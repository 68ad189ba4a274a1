Option Strict Off
Option Explicit On
Imports System.Math

''' <summary>
''' Draws the side and hem outline of the torso pattern pieces by choosing, from the global garment
''' type and the style's hem shape and hem sweep, which hem routine receives the armhole-depth
''' point. Garment type 5 is handled inline as a single segment down to the waist at Y = 0 in every
''' piece except the lining front, which has only a flared or straight choice. GetShirtFinLength
''' returns the finished length as a negative Y together with the hem allowance. The side-waist
''' routines either move the side waist onto the armhole-depth point, or pass a segment to it to
''' AddLineBP and store waist and side-seam lengths in shared globals.
''' </summary>
Module modDrawTorso
    '

    '******************************************************************************
    '
    Friend Sub DrawTorsoFront(ByVal FArmDepth As modStructures.Point2d,
                              ByVal ArmscyeTop As modStructures.Point2d)
        '
        '******************************************************************************
        '
        Dim TorsoPoint0 As modStructures.Point2d
        '
        Select Case giGarmentType

            ' Garment type 5 ends the bodice at the waist line (Y = 0) with a straight side line,
            ' ignoring hem shape.
            Case 5
                '
                TorsoPoint0.X = FArmDepth.X
                ' The end point keeps the arm depth X, so the segment runs straight down to the
                ' waist level.
                TorsoPoint0.Y = 0
                ' No hem routine is called for this garment type, so HemShape and HemlineSweep
                ' have no effect on the front.
                Call AddLineBP(FArmDepth, TorsoPoint0)
                '
            Case Else
                '
                Select Case udtStyle.HemShape
                    ' HemShape 2 is shirt-tail, 4 is vest, and anything else is straight.
                    ' HemlineSweep 2 makes the hem flared for every shape.
                    Case 2
                        ' Within shirt-tail, the sweep chooses between a flared hem and the
                        ' shirt-tail curve, and only the shirt-tail call also receives the width
                        ' and ArmscyeTop.
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call FlaredHemlineFront(FArmDepth)
                            Case Else
                                ' FArmDepth.X is negative, so Abs gives the front width as a
                                ' positive number.
                                Call ShirtTailFront(FArmDepth, Abs(FArmDepth.X), ArmscyeTop)
                        End Select
                    Case 4
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call FlaredHemlineFront(FArmDepth)
                            Case Else
                                ' A vest hem with any sweep other than 2 goes to
                                ' MenWeskitHemlineFront, which also needs ArmscyeTop.
                                Call MenWeskitHemlineFront(FArmDepth, ArmscyeTop)
                        End Select
                    ' Every other hem shape value falls here, including 0. For example, HemShape 6
                    ' with sweep 1 gives a straight front hem.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call FlaredHemlineFront(FArmDepth)
                            Case Else
                                Call StraightHemlineFront(FArmDepth, ArmscyeTop)
                        End Select
                End Select
                '
        End Select
        '
    End Sub
    '
    '******************************************************************************
    '	
    Friend Sub DrawTorsoBack(ByVal BArmDepth As modStructures.Point2d)
        '
        '******************************************************************************
        '
        Dim TorsoPoint0 As modStructures.Point2d
        '
        Select Case giGarmentType

            ' Garment type 5 is tested before the hem shape, so the back also stops at the waist
            ' whatever HemShape or HemlineSweep hold.
            Case 5
                '
                TorsoPoint0.X = BArmDepth.X
                TorsoPoint0.Y = 0
                Call AddLineBP(BArmDepth, TorsoPoint0)
                '
            Case Else
                '
                Select Case udtStyle.HemShape
                    ' The back has no vest case, so HemShape 4 draws a straight back hem.
                    Case 2
                        ' As on the front, a sweep of 2 takes priority over the hem shape and
                        ' always gives the flared back.
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call FlaredHemlineBack(BArmDepth)
                            Case Else
                                ' Unlike ShirtTailFront, the back shirt-tail takes no ArmscyeTop,
                                ' and Abs passes the back X as a non-negative width whatever its
                                ' sign.
                                Call ShirtTailBack(BArmDepth, Abs(BArmDepth.X))
                        End Select
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call FlaredHemlineBack(BArmDepth)
                            Case Else
                                Call StraightHemlineBack(BArmDepth)
                        End Select
                End Select
                '
        End Select
        '
    End Sub
    '
    '******************************************************************************
    '
    Friend Sub DrawGoredTorsoFront(ByVal FArmDepth As modStructures.Point2d,
                                   ByVal ArmscyeTop As modStructures.Point2d)
        '
        '******************************************************************************
        '

        Dim TorsoPoint0 As modStructures.Point2d
        '
        Select Case giGarmentType

            ' Garment type 5 ends at the waist exactly as in DrawTorsoFront.
            Case 5
                '
                TorsoPoint0.X = FArmDepth.X
                TorsoPoint0.Y = 0
                Call AddLineBP(FArmDepth, TorsoPoint0)
                '
            Case Else
                '
                TorsoPoint0.X = FArmDepth.X + 0.5
                TorsoPoint0.Y = 0
                '
                Select Case udtStyle.HemShape
                    ' Dispatch mirrors DrawTorsoFront but calls the gored routines, and the gored
                    ' shirt-tail front takes no width argument.
                    Case 2
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call GoredFlaredHemlineFront(FArmDepth)
                            Case Else
                                Call GoredShirtTailFront(FArmDepth, ArmscyeTop)
                        End Select
                    Case 4
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call GoredFlaredHemlineFront(FArmDepth)
                            Case Else
                                Call WeskitGoredHemlineFront(FArmDepth, ArmscyeTop)
                        End Select
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call GoredFlaredHemlineFront(FArmDepth)
                            Case Else
                                Call GoredStraightHemlineFront(FArmDepth, ArmscyeTop)
                        End Select
                End Select
                '
        End Select
        '
    End Sub
    '
    '******************************************************************************
    '	
    Friend Sub DrawGoredTorsoBack(ByVal BArmDepth As modStructures.Point2d)
        '
        '******************************************************************************
        '
        Dim TorsoPoint0 As modStructures.Point2d
        '
        Select Case giGarmentType

            ' Garment type 5 gets the same single waist segment as the plain back, with no gore
            ' offset.
            Case 5
                '
                TorsoPoint0.X = BArmDepth.X
                TorsoPoint0.Y = 0
                Call AddLineBP(BArmDepth, TorsoPoint0)
                '
            Case Else
                '
                TorsoPoint0.X = BArmDepth.X - 0.5
                TorsoPoint0.Y = 0
                '
                Select Case udtStyle.HemShape
                    Case 2
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call GoredFlaredHemlineBack(BArmDepth)
                            Case Else
                                ' GoredShirtTailBack receives only the arm depth point, with no
                                ' width.
                                Call GoredShirtTailBack(BArmDepth)
                        End Select
                    ' HemShape 4 falls here along with every other non-2 shape, as in
                    ' DrawTorsoBack.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Call GoredFlaredHemlineBack(BArmDepth)
                            Case Else
                                Call GoredStraightHemlineBack(BArmDepth)
                        End Select
                End Select
                '
        End Select
        '
    End Sub
    '
    '******************************************************************************
    '
    Friend Sub DrawLiningGoredTorsoFront(ByVal FArmDepth As modStructures.Point2d,
                                         ByVal ArmscyeTop As modStructures.Point2d)
        '
        '******************************************************************************
        '
        Dim TorsoPoint0 As modStructures.Point2d
        '
        TorsoPoint0.X = FArmDepth.X + 0.5
        TorsoPoint0.Y = 0
        '
        Select Case udtStyle.HemlineSweep
            ' The lining front does not test giGarmentType or HemShape, so garment type 5 is not
            ' special-cased here, and only sweep 2 versus any other value decides the lining hem.
            Case 2
                Call LiningGoredFlaredHemlineFront(FArmDepth)
            Case Else
                Call LiningGoredStraightHemlineFront(FArmDepth, ArmscyeTop)
        End Select
        '
    End Sub
    '
    '******************************************************************************
    '
    Friend Sub GetShirtFinLength(ByRef FrontFinLength As Double,
                                 ByRef HemAllowance As Double)
        '
        '******************************************************************************
        '
        Dim casingwidth As Double

        '
        If udtStyle.Casing = True Then
            ' casingwidth stays 0 without a casing. With a casing it adds 2 plus the casing width.
            casingwidth = 2 + udtSetting.CasingWidth
        End If

        ' This is used for both front and back. The result is negative because the hem lies below
        ' the waist at Y = 0. For example, FinLength 28 with a 1 casing gives -31.
        Select Case giGarmentType
            ' Garment type 5 measures from HipDepth and ignores FinLength, HemShape and the
            ' sweatshirt rule, and the casing is still added on top.
            Case 5
                ' The jumpsuit top stops at half the hip depth. For example, HipDepth 8 gives -4.
                FrontFinLength = -(udtSetting.HipDepth / 2 + casingwidth)
                ' The jumpsuit top edge always takes the plain seam allowance.
                HemAllowance = udtSetting.SeamAll
                '
            Case Else
                FrontFinLength = -(udtSetting.FinLength + casingwidth)

                Select Case udtStyle.HemShape
                    ' These hem shapes take only a seam allowance, not a turned hem.
                    Case 2, 4, 6, 12
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        ' Any other shape, for example HemShape 1, gets the full HemWidth as its
                        ' allowance.
                        HemAllowance = udtSetting.HemWidth
                End Select
                '
                If udtStyle.StyleName = "Sweatshirt" Then
                    ' This is checked after the hem shape, so it overrides whatever allowance the
                    ' shape chose, including HemWidth for a straight hem.
                    HemAllowance = udtSetting.SeamAll
                End If
                '
        End Select
    End Sub
    '
    '*****************************************************************************
    '
    Friend Sub DrawFrontSideWaist(ByRef FSideWaist As modStructures.Point2d,
                                  ByVal FArmDepth As modStructures.Point2d,
                                  ByVal FrontFinLength As Double)
        '
        '*****************************************************************************
        '
        If udtStyle.WaistFit = 3 Then
            ' With WaistFit 3 the side waist is moved onto the armhole-depth point and nothing is
            ' drawn. gdFWaistLength and gdFSideseamLength then keep whatever values they already
            ' held.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
        Else
            ' In any other WaistFit, the FSideWaist passed in is the segment end, so the caller
            ' must set it beforehand. The ByRef point is not changed in this branch.
            Call AddLineBP(FArmDepth, FSideWaist)
            Dim LinePt1 As modStructures.Point2d
            LinePt1.X = 0
            ' The first point lies on centre front at the finished-length Y, so the waist length
            ' spans from the hem level at centre front to the side waist.
            LinePt1.Y = FrontFinLength
            ' Measured from centre front at the finished-length level to the side waist.
            gdFWaistLength = LINELENGTH(LinePt1, FSideWaist)
            ' This overwrites the side seam length with the armpit-to-waist distance.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        End If
        '
    End Sub
    '
    '*****************************************************************************
    '
    Friend Sub DrawBackSideWaist(ByRef BSideWaist As modStructures.Point2d,
                                 ByVal BArmDepth As modStructures.Point2d,
                                 ByVal BackFinLength As Double)
        '
        '*****************************************************************************
        '
        If udtStyle.WaistFit = 3 Then
            ' This has the same collapse as the front: the back side waist becomes the arm depth
            ' point, and gdBWaistLength is not updated.
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            ' As on the front, BSideWaist must already be set by the caller, and it is left
            ' unchanged here.
            Call AddLineBP(BArmDepth, BSideWaist)
            Dim LinePt1 As modStructures.Point2d
            ' Centre back is at X = -gdBodyWidth. gdBSideseamLength is not updated here.
            LinePt1.X = -gdBodyWidth
            LinePt1.Y = BackFinLength
            ' This is measured from centre back at the finished-length level to the side waist.
            gdBWaistLength = LINELENGTH(LinePt1, BSideWaist)
        End If
        '
    End Sub
    '
End Module
