' Draws pouch outlines on the active CAD layer. DrawRectangle joins four points into a closed
' outline, while DrawRoundedRectangle draws an arc marking near the origin and links it to the
' given points with straight lines. Each routine sets the layer and color first, so the lines
' added after it take them. The module-level P4, P5 and P6 are shared scratch points that are
' overwritten on each call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modRectangles
    '-----------------------------------------------------------------------------------
    ' Module   : modRectangles
    ' Purpose  : Pouch Rectangle/Square Type
    '-----------------------------------------------------------------------------------

    ''-------------------------- Rectangle/Square Pouch --- STRAIGHT/ROUNDED END FEEDING
    ' Add rectangle outer boundaries
    Dim P4, P5, P6 As modStructures.Point2d

    ''' <summary>
    ''' Draws P0-P1, P1-P2 and P2-P3, then closes with P0-P3, so the points must be given in order
    ''' around the outline or the edges cross.
    ''' </summary>
    Friend Sub DrawRectangle(Layer As Integer, LayerColor As Drawing.Color, P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d, P3 As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, Layer)
        gActiveCAD.SetColor(-1, LayerColor)
        modFunctionCalls.AddLineBP(P0, P1)
        modFunctionCalls.AddLineBP(P1, P2)
        modFunctionCalls.AddLineBP(P2, P3)
        modFunctionCalls.AddLineBP(P0, P3)
    End Sub

    Friend Sub DrawRoundedRectangle(Layer As Integer, LayerColor As Drawing.Color, P1 As modStructures.Point2d, P2 As modStructures.Point2d, P3 As modStructures.Point2d)

        'THIS IS NOT CORRECT FOR BIG Z TUCK - But we will need it.
        '----------------------------------------------------Rounded corner upper left
        gActiveCAD.SetLayer(-1, Layer)
        gActiveCAD.SetColor(-1, LayerColor)
        ' With r = 3, the arc points are (0, 3.75), (0, 3.625) and (3.75, 0).
        Dim r As Integer = 3
        P4.X = 0
        P4.Y = r + 0.75
        P5.X = 0
        P5.Y = r + 0.625
        P6.X = r + 0.75
        P6.Y = 0
        modMarkings.DrawArcMarkings(P4, P5, P6)

        ' Joins the arc's start point (0, 3.75) to P1.
        modFunctionCalls.AddLineBP(P4, P1)

        P4.X = 0
        P4.Y = r + 0.75
        P5.X = 0
        P5.Y = r + 0.625
        P6.X = r + 0.75
        P6.Y = 0

        modFunctionCalls.AddLineBP(P1, P2)
        modFunctionCalls.AddLineBP(P2, P3)

        P6.X = r + 0.75
        P6.Y = 0

        ' Joins the arc's end point (3.75, 0) to P3, which closes the outline around the rounded
        ' corner.
        modFunctionCalls.AddLineBP(P6, P3)

        '----------------------------------------------------Rounded corner upper right
        P4.X = 0
        P4.Y = 0.75
        P5.X = 0
        P5.Y = 0.625
        P6.X = 0.75
        P6.Y = 0
        ' These mirror the upper-left corner values against UPocketWidth. For example, a width of
        ' 10 gives P6.X = 9.25.
        P4.X = udtSetting.UPocketWidth
        P4.Y = 0.75
        P5.X = udtSetting.UPocketWidth
        P5.Y = 0.625
        P6.X = udtSetting.UPocketWidth - 0.75
        P6.Y = 0

    End Sub
End Module
