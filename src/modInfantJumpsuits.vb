' Drafts the infant coverall leg pieces (front and back) and a two-part footie. Each leg routine
' first fills the module-level points from GetInfantPantDimensions. It then re-places the side
' seam and inseam X values, and draws the notch, grainline, crotch arc, side seam, inseam and hem
' on a working layer. Next it adds seams, separates the pieces, and moves every entity still on
' that working layer to an upper layer with a new colour. The points and scratch values are module
' fields shared by all three routines, so each routine sets what it reads. FootiesFront uses
' CfWaistPt as its vertical offset, and only a leg routine sets that value.
Imports System.Math

Imports VB = Microsoft.VisualBasic
Imports System.Reflection

Module modInfantJumpsuits

#Region " Variables "

    ''' <summary>
    ''' Both are passed ByRef to the length routines, and then only their X values are replaced.
    ''' Ss.Y also sets the lower end of each grainline.
    ''' </summary>
    Private Ss As Point2d
    Private Inseam As Point2d
    ''' <summary>
    ''' EHandle, ReturnVal and lLayer hold the cursor state for the layer-moving loops at the end of
    ''' each leg routine.
    ''' </summary>
    Private EHandle As Long
    Private ReturnVal As Boolean
    Private lLayer As Long

    Private FWaist As Double
    Private FGrain As Double
    Private BGrain As Double
    Private FHem As Double
    Private BHem As Double
    Private FCrotchExt As Double
    Private BCrotchExt As Double
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private FCrotchPt As Point2d
    Private BCrotchPt As Point2d
    Private FSideWaist As Point2d
    Private MidChest As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UArmMid As Point2d
    ''' <summary>
    ''' dpP0 to dpP2 are scratch points, reassigned before every draw call, so no value carries over
    ''' between steps.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private FArmDepth As Point2d

    Private BWaist As Double
    ''' <summary>
    ''' P0 to P7 are used only by FootiesFront, for the arc ends and control points of the footie
    ''' and sole.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d
    Private P6 As Point2d
    Private P7 As Point2d

#End Region

#Region " Front and back legs "

    ''' <summary>   Draw the front section for infant coveralls overalls. </summary>
    ''' <remarks>   7/5/2014. </remarks>

    Friend Sub InfantCoverallSlacks()

        Try
            ' Layer 108 is the front working layer. AddSeams, SeparatePieces and the final loop
            ' all select entities by this number.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Get the dimension
            GetInfantPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, _
                BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

            ' Insert a sloper at location of waistline
            InfantSlackFrontPantLength(Ss, Inseam)

            ' The side seam starts at the hip point. The inseam sits one unit inside the front
            ' crotch point, whose X is FCrotchExt.
            Ss.X = FSideHip.X
            Inseam.X = FCrotchPt.X - 1

            ' ____ Draw notch on FSideHip____
            dpP0.X = FSideHip.X + 0.25
            ' The notch sits 0.25 to the right of the side hip, on the side toward the centre
            ' front at X 0.
            dpP0.Y = FSideHip.Y
            DrawNotch(dpP0, FSideHip)

            ' FGrain is (FHip + FCrotchExt) / 2, so this X is the midpoint of the side hip and the
            ' crotch point. For example, with FHip 5 and FCrotchExt 1.25, X is -5 + 3.125 =
            ' -1.875. The grainline runs from hip level to 2 above Ss.Y.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' Apply grading
            FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
            ' These offsets move only the middle control point of the crotch arc, so the grade
            ' reshapes the curve without moving its ends.
            FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight

            ' Draw the crotch
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Draw curve
            If udtStyle.StyleName <> "I1104-C" Then
                ' Style I1104-C draws no straight line from the centre front waist to the mid hip.
                ' For that style, the dimensions routine also makes the waist and hip widths
                ' equal.
                AddLineBP(CfWaistPt, FMidHip)
            End If

            DrawInfantPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, Ss, Inseam)

            ' Draw the front hemline
            DrawInfantPantsFrontHemline(Ss, Inseam)

            ' Add seamlines on both sides
            If udtSetting.SeamAll > 0 Then
                ' Seams are added only when SeamAll is positive, so zero or a negative value skips
                ' them.
                AddSeams(108, colLFront, True)
            End If

            ' Separate into individual pieces
            dpP0.X = 0
            ' Both legs use the negative of the centre front waist height as the vertical offset.
            ' Only the X offset differs between front and back.
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)

            ' Draw the slopers and pieces above the waistline
            gdSloperYOffset = CfWaistPt.Y
            With gActiveCAD
                ' The loop walks every entity from First until Next returns False. Any entity
                ' still on layer 108 is moved to layer 100 in colUFront.
                ReturnVal = .First(EHandle)
                Do Until ReturnVal = False
                    lLayer = .GetLayer(EHandle)
                    If lLayer = 108 Then
                        .SetLayer(EHandle, 100)
                        .SetColor(EHandle, colUFront)
                    End If
                    ReturnVal = .Next(EHandle)
                Loop
            End With
        Catch ex As Exception
            ' The error goes to GeneralError with this routine's name. The back routine has no
            ' Try, so its errors reach the caller.
            Dim st As String = MethodInfo.GetCurrentMethod.Name
            Call GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>   Draw the back section for infant coveralls overalls. </summary>
    ''' <remarks>   7/5/2014. </remarks>

    Friend Sub InfantCoverallSlacksBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Get the dimensions
        GetInfantPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
            FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, _
            FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        ' Insert a sloper at location of waistline
        InfantSlackBackPantLength(Ss, Inseam)

        Ss.X = BSideHip.X
        ' The back crotch point is at -(gdBodyWidth + BCrotchExt), left of centre back, so the
        ' inseam moves one unit right to sit inside it.
        Inseam.X = BCrotchPt.X + 1

        ' Draw notch on back waist side
        Select Case udtStyle.StyleName
            ' Overalls gets no side notch. Every other style gets a notch 0.25 left of the back
            ' side hip.
            Case "Overalls"
            Case Else
                dpP1.X = BSideHip.X - 0.25
                dpP1.Y = BSideHip.Y
                DrawNotch(BSideHip, dpP1)
        End Select

        ' Draw grainline 
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' Apply grading
        BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth    ' Apply grading
        BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight

        ' Draw the crotch
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' The back always draws the centre back line, unlike the front.
        AddLineBP(BMidHip, CbWaistPt)

        ' Draw the back seat line of the pants
        DrawInfantPantsBackSSInseam(BSideHip, BCrotchPt, Ss, Inseam)

        ' Draw the back hemline
        DrawInfantPantsBackHemline(Ss, Inseam)

        ' Add seamlines on both sides
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        ' Separate into individual pieces
        dpP0.X = gdBackXOffset
        ' The back pieces shift right by gdBackXOffset so they sit apart from the front.
        dpP0.Y = -CfWaistPt.Y
        SeparatePieces(112, dpP0)

        ' Draw the slopers and pieces above the waistline
        With gActiveCAD
            ' Entities left on layer 112 move to layer 104 in colUBack.
            ReturnVal = .First(EHandle)
            Do Until ReturnVal = False
                lLayer = .GetLayer(EHandle)
                If lLayer = 112 Then
                    .SetLayer(EHandle, 104)
                    .SetColor(EHandle, colUBack)
                End If
                ReturnVal = .Next(EHandle)
            Loop
        End With

    End Sub

#End Region

#Region " Plantar footie, front and back "

    ''' <summary>   Draw a plantar footie. </summary>
    ''' <remarks>   8/26/2015. </remarks>

    Friend Sub FootiesFront()

        Try
            Dim ArcLength As Double
            Dim DwnLength As Double
            Dim HipSlope As Double

            ' HipSlope sets the size of the sole. For example, hemlines of 4 and 4 give 8 / 2.75 ≈
            ' 2.91.
            HipSlope = (gdFHemline + gdBHemline) / 2.75

            ' Draw the front plantar sole
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            dpP0.X = 0
            dpP0.Y = 0
            ' The upper's width is half the combined hemlines, 4 in that example. The fold line at
            ' that X extends SeamAll past both the bottom and the top so it covers the allowance.
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = (gdFHemline + gdBHemline) / 2
            dpP0.Y = -udtSetting.SeamAll
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = udtSetting.FootLength + 0.5 + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            ' Draw the inseam
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtSetting.FootLength / 3
            AddLineBP(dpP0, dpP1)

            ' Draw the small diamond side
            dpP0.X = 0
            dpP0.Y = udtSetting.FootLength / 3
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = udtSetting.FootLength + 0.5
            ' P0 is the midpoint between the inseam top and the toe top. Two arcs leave it, each
            ' ending on a point with a control point 0.25 inside that end.
            LocateMid(dpP0, dpP1, P0)
            dpP0.X = ((gdFHemline + gdBHemline) / 2) - 0.25
            dpP0.Y = udtSetting.FootLength + 0.5
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = udtSetting.FootLength + 0.5
            AddArcBP(P0, dpP0, dpP1)
            ArcLength = LENGTHOFARC(P0, dpP0, dpP1)

            dpP0.X = 0.25
            dpP0.Y = udtSetting.FootLength / 3
            dpP1.X = 0
            dpP1.Y = udtSetting.FootLength / 3
            AddArcBP(P0, dpP0, dpP1)
            DwnLength = LENGTHOFARC(P0, dpP0, dpP1)

            ' Draw the back sole.  Centered on P3 
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)

            dpP0.X = 0
            ' The sole spans HipSlope / 2 wide by HipSlope + 0.5 tall, about 1.45 by 3.41 in the
            ' example. P0 is its top midpoint and P3 is its bottom midpoint, inset 0.25 at both
            ' ends.
            dpP0.Y = HipSlope + 0.5
            dpP1.X = HipSlope / 2
            dpP1.Y = HipSlope + 0.5
            LocateMid(dpP0, dpP1, P0)
            dpP0.X = 0.25
            dpP0.Y = 0
            dpP1.X = HipSlope / 2 - 0.25
            dpP1.Y = 0
            LocateMid(dpP0, dpP1, P3)

            ' Set the first point for quadrant
            dpP0.X = 0.25
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = HipSlope + 0.5
            ' P1 and P4 sit 0.25 from the top and bottom of the left edge, and P2 and P5 sit the
            ' same way on the right edge.
            Locate(dpP0, dpP1, 0.25, P4)
            Locate(dpP1, dpP0, 0.25, P1)
            dpP0.X = HipSlope / 2
            dpP0.Y = HipSlope + 0.5
            dpP1.X = HipSlope / 2 - 0.25
            dpP1.Y = 0
            Locate(dpP0, dpP1, 0.25, P2)
            Locate(dpP1, dpP0, 0.25, P5)

            LocateMid(P1, P4, P6)
            LocateMid(P2, P5, P7)
            ' Moving the side control points outward by 0.5 makes the side arcs bulge into an
            ' oval.
            P6.X = P6.X - 0.5
            P7.X = P7.X + 0.5

            AddArcBP(P1, P0, P2)
            AddArcBP(P4, P3, P5)

            AddArcBP(P1, P6, P4)
            AddArcBP(P2, P7, P5)

            ' Add the text note
            dpP0.X = 0.5
            dpP0.Y = HipSlope / 2
            ' DrawText reads the label from gsPieceName, so the name must be set before each call.
            gsPieceName = "Footie Sole - Cut Two"
            DrawText(dpP0, 113)

            dpP0.X = 4
            dpP0.Y = 3
            gsPieceName = "Footie - Cut 2 On Fold"
            DrawText(dpP0, 109)

            ' Add the seamline
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

            dpP0.X = 16
            ' CfWaistPt keeps whatever value the last leg routine left in it, so the vertical
            ' placement of the footie pieces depends on the call order.
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(109, dpP0)

            dpP0.X = 7
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(113, dpP0)

        Catch ex As Exception
            Dim st As String = MethodInfo.GetCurrentMethod.Name
            Call GeneralError(st, ex)
        End Try

    End Sub

#End Region

End Module
