Option Strict Off
Option Explicit On

''' <summary>
''' Plane geometry on Point2d for the drafting modules. Lengths are in drawing units (inches), X
''' grows to the right and Y upward, and angles are in radians, positive counter-clockwise. Every
''' input point is taken ByVal, so a caller may pass the same variable as input and result, as in
''' Locate(P0, P1, 2, P1). An arc is given, as for AddArcBP, by its start point, a point on it and
''' its end point.
''' </summary>
Module modCalc

    ''' <summary>
    ''' Fixed offsets in inches used by the drafts.
    ''' </summary>
    Friend Const HALFINCH As Double = 0.5
    Friend Const ch2 As Double = 0.5
    Friend Const ch4 As Double = 0.25
    ''' <summary>
    ''' The armhole reference point lies this far toward centre front and below the shoulder point,
    ''' as in CalcFrontArmhole.
    ''' </summary>
    Friend Const ARMSCYEREFX0 As Double = 0.125
    Friend Const ARMSCYEREFY As Double = 0.75

    ''' <summary>
    ''' Straight distance between two points.
    ''' </summary>
    Friend Function LINELENGTH(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Double
        Return Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
    End Function

    ''' <summary>
    ''' The point dDistance from dpFrom on the line toward dpToward; a negative distance goes the
    ''' other way. When the two points coincide the result is dpFrom.
    ''' </summary>
    Friend Sub Locate(ByVal dpFrom As Point2d, ByVal dpToward As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        Dim dLength As Double = LINELENGTH(dpFrom, dpToward)
        dpReturn = dpFrom
        If dLength = 0 Then Exit Sub
        dpReturn.X = dpFrom.X + (dpToward.X - dpFrom.X) * dDistance / dLength
        dpReturn.Y = dpFrom.Y + (dpToward.Y - dpFrom.Y) * dDistance / dLength
    End Sub

    ''' <summary>
    ''' The point dLength from dpStart in the direction of dpThrough turned by dAngle about
    ''' dpStart. With dLength = LINELENGTH(dpStart, dpThrough) it swings dpThrough about dpStart.
    ''' </summary>
    Friend Sub LinePt(ByVal dpStart As Point2d, ByVal dpThrough As Point2d, ByVal dLength As Double, ByVal dAngle As Double, ByRef dpReturn As Point2d)
        Dim dDirection As Double = Math.Atan2(dpThrough.Y - dpStart.Y, dpThrough.X - dpStart.X) + dAngle
        dpReturn.X = dpStart.X + dLength * Math.Cos(dDirection)
        dpReturn.Y = dpStart.Y + dLength * Math.Sin(dDirection)
    End Sub

    Friend Sub LocateMid(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByRef dpReturn As Point2d)
        dpReturn = LocateMid1(dpP0, dpP1)
    End Sub

    Friend Function LocateMid1(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Point2d
        Dim dpMid As Point2d
        dpMid.X = (dpP0.X + dpP1.X) / 2
        dpMid.Y = (dpP0.Y + dpP1.Y) / 2
        Return dpMid
    End Function

    ''' <summary>
    ''' Finds the circle through the arc's three points and the signed sweep from dpStart through
    ''' dpMid to dpEnd. Returns False when the points lie on one line.
    ''' </summary>
    Private Function ArcData(ByVal dpStart As Point2d, ByVal dpMid As Point2d, ByVal dpEnd As Point2d, ByRef dpCentre As Point2d, ByRef dRadius As Double, ByRef dStartAngle As Double, ByRef dSweep As Double) As Boolean
        Dim dD As Double = 2 * ((dpMid.X - dpStart.X) * (dpEnd.Y - dpStart.Y) - (dpMid.Y - dpStart.Y) * (dpEnd.X - dpStart.X))
        If Math.Abs(dD) < 0.000000001 Then Return False
        Dim dM As Double = (dpMid.X - dpStart.X) ^ 2 + (dpMid.Y - dpStart.Y) ^ 2
        Dim dE As Double = (dpEnd.X - dpStart.X) ^ 2 + (dpEnd.Y - dpStart.Y) ^ 2
        dpCentre.X = dpStart.X + ((dpEnd.Y - dpStart.Y) * dM - (dpMid.Y - dpStart.Y) * dE) / dD
        dpCentre.Y = dpStart.Y + ((dpMid.X - dpStart.X) * dE - (dpEnd.X - dpStart.X) * dM) / dD
        dRadius = LINELENGTH(dpCentre, dpStart)
        dStartAngle = Math.Atan2(dpStart.Y - dpCentre.Y, dpStart.X - dpCentre.X)
        ' Counter-clockwise turns from the start to the end and to the middle point; if the
        ' middle point is not passed on the way, the arc runs clockwise.
        Dim dToEnd As Double = Math.Atan2(dpEnd.Y - dpCentre.Y, dpEnd.X - dpCentre.X) - dStartAngle
        Dim dToMid As Double = Math.Atan2(dpMid.Y - dpCentre.Y, dpMid.X - dpCentre.X) - dStartAngle
        If dToEnd < 0 Then dToEnd += 2 * PI
        If dToMid < 0 Then dToMid += 2 * PI
        If dToMid <= dToEnd Then dSweep = dToEnd Else dSweep = dToEnd - 2 * PI
        Return True
    End Function

    ''' <summary>
    ''' Length along the arc from dpStart through dpMid to dpEnd; for three points on one line,
    ''' the length of the path through them.
    ''' </summary>
    Friend Function LENGTHOFARC(ByVal dpStart As Point2d, ByVal dpMid As Point2d, ByVal dpEnd As Point2d) As Double
        Dim dpCentre As Point2d
        Dim dRadius, dStartAngle, dSweep As Double
        If Not ArcData(dpStart, dpMid, dpEnd, dpCentre, dRadius, dStartAngle, dSweep) Then
            Return LINELENGTH(dpStart, dpMid) + LINELENGTH(dpMid, dpEnd)
        End If
        Return dRadius * Math.Abs(dSweep)
    End Function

    ''' <summary>
    ''' The point halfway along the arc from dpStart through dpMid to dpEnd.
    ''' </summary>
    Friend Sub LocateMidArc(ByVal dpStart As Point2d, ByVal dpMid As Point2d, ByVal dpEnd As Point2d, ByRef dpReturn As Point2d)
        Dim dpCentre As Point2d
        Dim dRadius, dStartAngle, dSweep As Double
        If Not ArcData(dpStart, dpMid, dpEnd, dpCentre, dRadius, dStartAngle, dSweep) Then
            dpReturn = LocateMid1(dpStart, dpEnd)
            Exit Sub
        End If
        dpReturn.X = dpCentre.X + dRadius * Math.Cos(dStartAngle + dSweep / 2)
        dpReturn.Y = dpCentre.Y + dRadius * Math.Sin(dStartAngle + dSweep / 2)
    End Sub

    ''' <summary>
    ''' The angle that moves the end of the line dpP0-dpP1 sideways by dInches when the line turns
    ''' about dpP0: the angle of a right triangle with the line as one leg and dInches as the
    ''' other. A flare of 2 on a 24 line gives about 0.083.
    ''' </summary>
    Friend Function INCHtoRAD(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dInches As Double) As Double
        Return Math.Atan2(dInches, LINELENGTH(dpP0, dpP1))
    End Function

    Friend Function DEG2RAD(ByVal dDegrees As Double) As Double
        Return dDegrees * PI / 180
    End Function

    ''' <summary>
    ''' The angle at dpVertex between the lines to dpP1 and dpP2, from 0 to PI, without sign.
    ''' </summary>
    Friend Function CalcAngle(ByVal dpVertex As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) As Double
        Dim dX1 As Double = dpP1.X - dpVertex.X
        Dim dY1 As Double = dpP1.Y - dpVertex.Y
        Dim dX2 As Double = dpP2.X - dpVertex.X
        Dim dY2 As Double = dpP2.Y - dpVertex.Y
        Return Math.Atan2(Math.Abs(dX1 * dY2 - dY1 * dX2), dX1 * dX2 + dY1 * dY2)
    End Function

    ''' <summary>
    ''' The crossing of the line through dpP0 and dpP1 with the line through dpP2 and dpP3, both
    ''' taken as endless. Parallel lines have no crossing and leave dpReturn unchanged.
    ''' </summary>
    Friend Sub FindInt(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d, ByRef dpReturn As Point2d)
        Dim dDenom As Double = (dpP1.X - dpP0.X) * (dpP3.Y - dpP2.Y) - (dpP1.Y - dpP0.Y) * (dpP3.X - dpP2.X)
        If Math.Abs(dDenom) < 0.000000001 Then Exit Sub
        Dim dT As Double = ((dpP2.X - dpP0.X) * (dpP3.Y - dpP2.Y) - (dpP2.Y - dpP0.Y) * (dpP3.X - dpP2.X)) / dDenom
        dpReturn.X = dpP0.X + dT * (dpP1.X - dpP0.X)
        dpReturn.Y = dpP0.Y + dT * (dpP1.Y - dpP0.Y)
    End Sub

End Module
