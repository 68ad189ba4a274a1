Option Strict Off
Option Explicit On
''' <summary>
''' Dart-versus-hem checks and side hem points for sheath skirts. Y falls as a point moves down the
''' pattern, so a smaller Y lies lower.
''' </summary>
Module modCalcSheathHemlineInt

    ''' <summary>
    ''' Sets gbFDartHemInt. It is cleared first so a result from an earlier call never carries over.
    ''' FDartPtInt is written only for waist styles 2 and 3.
    ''' </summary>
    Friend Sub GetFrontDartPointHemInt(ByVal WaistRightDart As modStructures.Point2d, ByVal FLDartPoint As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d, ByRef FDartPtInt As modStructures.Point2d)
        ' Purpose:  This function calculates if the front dart point will be below the
        '           front side hem of the skirt
        ' Inputs:   WaistRightDart - Point at the right end of the front waist
        '           FLDartPoint - Location of the front L dart point
        '           CfHem - Point along the front center line at the hem
        '           FSideHem - Point at the hem on the front side
        ' References: Sketch S-157
        '-----------------------------------------------------------------------------------------
        Dim slope As Double   'slope used to calculate the intersection of the waist and the hemline

        'Initialize Module
        gbFDartHemInt = False

        'Get the slope of the sideline at the waist from the front dart
        Select Case udtStyle.FWaistStyle
            ' Crosses the dart line (waist right dart to dart point) with the hem line (center
            ' front hem to side hem).
            Case 2, 3

                'Calculate the intersection of skirtside line from the front
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPtInt)

                ' The dart tip sits at -LFDartLength. A crossing above that depth means the hem
                ' cuts the dart before its point.
                If FDartPtInt.Y > -udtSetting.LFDartLength Then
                    gbFDartHemInt = True
                End If
            ' Compares only the dart point with the center front hem level. FDartPtInt is left
            ' untouched.
            Case 1
                'Dart comes to a point at the center
                If FLDartPoint.Y < CfHem.Y Then
                    gbFDartHemInt = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only ever sets gbBDartHemInt to True. If no case matches, it keeps whatever value it already
    ''' had.
    ''' </summary>
    Friend Sub GetBackDartPointHemInt(ByVal WaistLeftDart As modStructures.Point2d, ByVal BLDartPoint As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal BSideHem As modStructures.Point2d, ByRef BDartPtInt As modStructures.Point2d)
        ' Purpose:  This function calculates if the back dart point will be below the
        '           back side hem of the skirt
        ' Inputs:   WaistLeftDart - point at the left end of the back waist
        '           BLDartPoint - Location of the back L dart point
        '           CbHem - Point along the back center line at the hem
        '           BSideHem - point at the hem on the back side
        ' References: Sketch S-157
        '-----------------------------------------------------------------------------------------
        Dim Slope As Double   'slope used to calculate the intersection of the waist and the hemline

        'Get the slope of the sideline at the waist from the front dart

        Select Case udtStyle.BWaistStyle
            Case 2, 3
                'Calculate the intersection of skirtside line from the back
                FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPtInt)

                'Check if the back dart is below the hem
                If BDartPtInt.Y > -udtSetting.LBDartLength Then
                    gbBDartHemInt = True
                End If
            Case 1
                ' True when the back dart point lies lower than the center back hem.
                If BLDartPoint.Y < CbHem.Y Then
                    gbBDartHemInt = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Style 1 reads gbFDartHemInt, so GetFrontDartPointHemInt must run before this.
    ''' </summary>
    Friend Sub CalcFrontDartHemInt(ByVal CfHem As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal FLDartPoint As modStructures.Point2d)
        ' Purpose:  This subroutine calculates the intersection of the front darts with
        '           the hem of the skirt
        ' Inputs:   CfHem - Point along the front center line at the hem
        '           FSideWaist - Point at the front side waist
        '           FSideHip - Point at the hip on the front side
        '           FSideHem - Point on the front side at the hem
        '           WaistRightDart - point at right end of the front waist
        '           WaistLeftDart - Point at the left end of the front waist
        '           FLDartPoint - Location at the front L dart point
        '          FYokeDepth - Depth of the front yoke
        '          LFinFrontHemLength - Length of the front hem
        ' Outputs:  gdpRightDartInt1 - Intersection of the right dart with the hem on the front
        '           gdpLeftDartInt1 - Intersection of the left dart with the hem on the front
        ' Calls:    CalcFrontSideHemInt - Calculate the front side hem point
        ' References:  Sketch S-121, 157
        '-----------------------------------------------------------------------------------------
        Dim Slope As Double   'slope used to calculate the intersection of the waist and the hemline

        'Calculate the front side hem
        CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)

        Select Case udtStyle.FWaistStyle
            Case 2, 3
                'Calculate the intersection of the right dart and the hemline
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                'Calculate the intersection of the left dart and the hemline
                FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                ' Both front dart crossings are placed on the level found for the right dart.
                gdpLeftDartInt1.Y = gdpRightDartInt1.Y
            Case 1
                ' When the flag is False, gdpRightDartInt1 and gdpLeftDartInt1 keep their earlier
                ' values.
                If gbFDartHemInt Then
                    'Calculate the intersection of the right dart and the hemline
                    FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                    'Calculate the intersection of the left dart and the hemline
                    FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                    ' The X values from FindInt are kept, but both crossings are set to the center
                    ' front hem level.
                    gdpRightDartInt1.Y = CfHem.Y
                    gdpLeftDartInt1.Y = CfHem.Y
                End If
        End Select
    End Sub

    Friend Sub CalcFrontSideHemInt(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d, ByRef FSideHem As modStructures.Point2d)
        ' Purpose:  This subroutine calculates the front side hem
        ' Inputs:   FSideWaist - Point at the side waist
        '           FSideHip - Point at the hip on the front side
        '           FYokeDepth - Depth of the Yoke
        '           LFinFrontHemLength - Length around the hem of the front
        ' Outputs:  FSideHem - Point at the front side hem
        ' Calls:    GetSkirtFinLength - Gets the depth to the side hem of the front
        ' References:  Sketch S-121
        '-----------------------------------------------------------------------------------------
        Dim LFin1 As Double   'final length for a point on the side
        Dim LFin2 As Double   'final length for point along the CF on the hemline
        Dim LFin3 As Double   'final length for point along the CF on the hemline
        Dim FYokeDepth As Double    'Depth of the front yoke
        Dim ArcPt As modStructures.Point2d

        'Get the depth to the side hem
        'Sheath with yoke
        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            FYokeDepth = udtSetting.FYokeDepth
        Else
            Call GetSkirtFinLength(LFin1, LFin1, FYokeDepth, LFin1, LFin1)
        End If

        'Calculate the front side hem point
        ArcPt.X = FSideHip.X
        ' Builds a point 0.25 above the hip on the same X, which LocatePtArc takes along with the
        ' waist and hip points.
        ArcPt.Y = FSideHip.Y + 0.25
        ' Abs keeps the length positive even when the yoke depth is stored as a negative value.
        Call LocatePtArc(FSideWaist, ArcPt, FSideHip, System.Math.Abs(FYokeDepth), FSideHem)
    End Sub

    Friend Sub CalcBackSideHemInt(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)
        ' Purpose:  This subroutine calculates the back side hem
        ' Inputs:   BSideWaist - Point at the back side waist
        '           BSideHip - Point at the hip on the back side
        '           BYokeDepth - Depth of the Yoke
        '           LFinFrontHemLength - Length around the hem of the back
        ' Outputs:  BSideHem - Point at the back side hem
        ' Calls:    GetSkirtFinLength - Gets the depth to the side hem of the back
        ' References:  Sketch S-121
        '---------------------------------------------------------------------------------------
        Dim LFin1 As Double   'final length for the big point
        Dim LFin2 As Double   'final length for point along the CB on the hemline
        Dim LFin3 As Double   'final length for point along the CB on the hemline
        Dim BYokeDepth As Double    'Depth of the back yoke
        Dim ArcPt As modStructures.Point2d

        'Get the depth to the side hem
        'Sheath with yoke
        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            BYokeDepth = udtSetting.FYokeDepth
        Else
            ' The back depth comes from the fourth argument of GetSkirtFinLength, and LFin1 is
            ' scratch.
            Call GetSkirtFinLength(LFin1, LFin1, LFin1, BYokeDepth, LFin1)
        End If

        'Calculate the back side hem point
        ArcPt.X = BSideHip.X
        ArcPt.Y = BSideHip.Y + 0.25
        ' Same construction as the front: abs of the yoke depth measured from the back side
        ' points.
        Call LocatePtArc(BSideWaist, ArcPt, BSideHip, System.Math.Abs(BYokeDepth), BSideHem)
    End Sub

End Module
