' Draws the skirt pattern pieces for empire-waist garments into the active CAD drawing, one
' routine per skirt style and side, with most front routines ending by calling their matching back
' routine. Each routine sets up side waist, hip and hem points from GetHip and the hemline
' calculators. It then passes the centre waist and hem points to EmpireFrontSeams or
' EmpireBackSeams for the closure, fold and hem-allowance lines, and afterwards draws side seams,
' darts, labels and seam allowances. All routines share the module-level points and measurements
' below, so a back routine can read values its front routine left behind. Front pieces lie at
' negative X, left of a centre front at X=0, and back pieces start at X=-gdBodyWidth; in every
' piece the hem lies below the waist (lower Y).
Option Strict Off
Option Explicit On

Module modEmpireSkirts
    ''' <summary>
    ''' Scratch points reused by every routine to build one line or arc at a time. Each routine
    ''' overwrites them freely, so their values carry no meaning from one call to the next.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d

    '   Skirt Points
    Dim FSideWaist As Point2d          '   Front side waistline
    ''' <summary>
    ''' The back side waist sits 0.75 from the back side hip toward the centre back, mirroring the
    ''' front, where the side waist sits 0.75 inward from the side hip.
    ''' </summary>
    Dim BSideWaist As Point2d          '   Back side waistline
    ''' <summary>
    ''' Filled by the seam routines, which receive these fields ByRef and pin their X to the centre
    ''' line.
    ''' </summary>
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d

    '   Hip Points
    Dim BSideHip As Point2d            '   Back side hip
    ''' <summary>
    ''' Front side hip X is -FHip and back side hip X is -(gdBodyWidth - BHip), both at Y =
    ''' -HipDepth, in every hip-based style here.
    ''' </summary>
    Dim FSideHip As Point2d            '   Front side hip

    '   Hemline Points
    Dim FSideHem As Point2d            '   Front side hem
    ''' <summary>
    ''' Centre hems are set by the hemline calculators or, in the gathered skirt, from FinLength
    ''' minus the centre extension.
    ''' </summary>
    Dim CfHem As Point2d               '   Center front hem
    Dim CbHem As Point2d               '   Center back hem
    Dim BSideHem As Point2d            '   Back side hem

    '   Dart Points Sheath
    Dim FUDartPoint As Point2d         '   Dart points
    ''' <summary>
    ''' Only the princess routines fill these, through GetFrontDartPoint and GetBackDartPoint; the
    ''' lower points are then handed to the princess piece drawers.
    ''' </summary>
    Dim FLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d
    Dim WaistRightDart As Point2d

    ''' <summary>
    ''' Tier division points for the flounced skirts. They are filled by Locate, and only as many of
    ''' them as NumTiers + 1 are meaningful after a call.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    ''' <summary>
    ''' The gathered and yoked fronts set FrontFinLength to -FinLength directly; otherwise the fin
    ''' lengths are passed to GetEmpireFinLength together with a centre waist Y.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    ''' <summary>
    ''' Hem depth below the hemline for the hem-allowance lines. It is chosen by the seam routines
    ''' or set to HemWidth directly, and it keeps its last value between routines.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Copied from udtSetting.PleatWidth by both seam routines before any box pleat is drawn.
    ''' </summary>
    Dim dPleatWidth As Double

    '   Masters variables
    Dim FHip As Double
    ''' <summary>
    ''' Hip and waist halves come from GetHip and GetWaist. The flounced front later passes FHip and
    ''' BHip, rebuilt from the side hip points, to PetalHemline.
    ''' </summary>
    Dim BHip As Double
    Dim FWaist As Double
    Dim BWaist As Double

    '   Locals
    Dim LegLength As Double
    ''' <summary>
    ''' GetExtensions fills both extensions. The wrap skirt in EmpireFrontSeams overwrites them, and
    ''' later routines see whatever was set last.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    ''' <summary>
    ''' Starts at -1 until the first GetLayer call. The layer and colour are then passed to the seam
    ''' routines, which apply them before drawing.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Color

    ''' <summary>
    ''' Draws the centre-front, closure-extension and hem-allowance lines for a front skirt piece,
    ''' choosing the layout from LStyle and the derived LClosure. CfWaistPt and CfHem are ByRef and
    ''' callers pass the module fields, so pinning CfWaistPt.X to 0 also moves the shared waist
    ''' point. It also leaves FExtension, HemAllowance, dPleatWidth, udtStyle.LClosure and, for wrap
    ''' skirts, the global hemline extensions set for later routines. The wrap case reads the module
    ''' FSideHem, so callers must set it first.
    ''' </summary>
    Friend Sub EmpireFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d,
                                LayerNum As Long, LayerColor As Color)
        Dim dOffset As Double

        ' Every line drawn below lands on the caller's layer and colour. Callers that switch
        ' layers afterwards call SetLayer or GetLayer again.
        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '   Set hemline extensions and waist extensions, according to style
        Select Case udtStyle.UClosure
            ' The lower closure is derived from the upper one. Upper closures 11 and 12 both give
            ' lower closure 4, and any other value is copied across; for example, UClosure 7 gives
            ' LClosure 7, which then falls into the extension branch with codes 1, 2, 7, 8, 13 and
            ' 14.
            Case 11, 12
                udtStyle.LClosure = 4
            Case Else
                udtStyle.LClosure = udtStyle.UClosure
        End Select

        ' dOffset is 0.25 for buttons narrower than 0.75 and 0.5 otherwise. With a 0.5 button,
        ' half the width (0.25) plus dOffset (0.25) gives 0.5 of wrap allowance per button.
        If udtSetting.ButtonWidth < 0.75 Then dOffset = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dOffset = 0.5
        ' Extensions are fetched first; the wrap branch below replaces both of them.
        GetExtensions(FExtension, BExtension)
        ' The waist height is fetched before X is pinned to 0. This keeps the centre front on the
        ' X=0 axis that every front coordinate here is measured from.
        GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
        CfWaistPt.X = 0
        dPleatWidth = udtSetting.PleatWidth

        ' For a type 3 garment of upper length 3 in lower style 6, the hem allowance is the seam
        ' allowance. Otherwise, only hem shape 1 with no hemline treatment and a lower style other
        ' than 20 gets the full HemWidth, and every other combination gets SeamAll. For example,
        ' HemShape 1, treatment 0 and LStyle 5 give HemWidth; the train style 2 check below then
        ' forces SeamAll regardless.
        If (giGarmentType = 3 And udtStyle.ULength = 3) And udtStyle.LStyle = 6 Then
            HemAllowance = udtSetting.SeamAll
        Else
            Select Case udtStyle.HemShape
                Case 1
                    If udtStyle.HemlineTreatment > 0 Then '
                        HemAllowance = udtSetting.SeamAll
                    Else
                        Select Case udtStyle.LStyle
                            Case 20
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                HemAllowance = udtSetting.HemWidth
                        End Select
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select
        End If

        '***HACK***This is to handle train edge extensions that were already added in calc
        '   that would get added twice.
        If udtStyle.TrainStyle = 2 Then HemAllowance = udtSetting.SeamAll

        '   Draw the front and side seams
        Select Case udtStyle.LStyle
            ' Lower style 18 is the wrap skirt. It rebuilds both extensions, draws the wrap edge
            ' by SkirtWrapShape and leaves through Exit Sub, so none of the closure cases below
            ' run for it.
            Case 18
                Select Case udtStyle.SkirtWrapShape
                    Case 1
                        ' With DartPtHorz 2 and a 0.5 button (dOffset 0.25), shape 1 gives 1 +
                        ' 0.5*2 + 2 = 4, shapes 2 to 5 give 1 + 0.5 = 1.5, and shape 6 gives 1 + 1
                        ' = 2. Any other shape keeps the value from GetExtensions.
                        FExtension = (udtSetting.DartPtHorz - 1) + (((udtSetting.ButtonWidth / 2) + dOffset) * 2) + 2
                    Case 2, 3, 4, 5
                        FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + dOffset)
                    Case 6
                        FExtension = (udtSetting.DartPtHorz - 1) + (((udtSetting.ButtonWidth / 2) + dOffset) * 2)
                End Select
                BExtension = 0
                ' The front hemline extension always uses the single-button formula (1.5 in the
                ' example above), whatever the wrap shape, and the back gets none. Both are
                ' globals left for other routines.
                gdFHemlineExt = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + dOffset)
                gdBHemlineExt = 0

                'Front Center Cutting Line for Empire Slip Skirt
                dpP0.X = CfHem.X
                ' The waist edge runs from the hem's X out to FExtension at the waist height.
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                'Front Center Pattern Marking Line for Empire Slip Skirt
                If Not udtStyle.SkirtWrapShape = 6 Then
                    ' Shape 6 skips the centre-front marking line because its wrap edge curves
                    ' away to the side hem instead.
                    dpP0.X = CfHem.X
                    dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem)
                End If

                'Front Center Cutting Line for Empire Slip Skirt
                Select Case udtStyle.SkirtWrapShape
                    ' Shape 1 is a rectangular extension: a hem across to FExtension, then a
                    ' straight edge back up to the waist. Hem shapes 3 and 5 get a plain line
                    ' here; the others are drawn with DrawHemline.
                    Case 1
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        '   Hemline will be added below
                        If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemline(CfHem, dpP1)
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                    ' Shape 2 is a straight diagonal from the waist corner at FExtension down to
                    ' the centre-front hem at X=0.
                    Case 2
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                    Case 3
                        ' Shape 3 runs straight down to 3 above the hem. An arc through a point
                        ' 2.75 above the hem (0.25 lower) then rounds the corner into the
                        ' centre-front hem.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 3
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 2.75
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)
                    Case 4
                        ' Shape 4 is a single arc from the waist corner, through a point 0.25
                        ' below it, to the centre-front hem, so the whole edge curves.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)
                    Case 6
                        '   For an arc with equal legs, must use SE arc funct
                        dpP0.X = FExtension
                        ' The arc ends at the module FSideHem, which must already hold the side
                        ' hem when this routine is called.
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        AddArcBP(dpP0, dpP1, FSideHem)
                    Case 5
                        ' Shape 5 scallops the edge by splitting the centre length into ten steps;
                        ' the variable half holds a tenth. For a 30-unit length each step is 3,
                        ' each arc bulges 0.5 beyond FExtension at its midpoint 1.5 down, and
                        ' after ten steps dpP0 has dropped 30. That reaches the hem's Y when the
                        ' centre line is vertical.
                        LegLength = LINELENGTH(CfWaistPt, CfHem)
                        Dim half As Double = LegLength / 10
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y

                        For i As Integer = 1 To 10
                            dpP1.X = FExtension + 0.5
                            dpP1.Y = dpP0.Y - (half / 2)
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - half
                            AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.Y -= half
                        Next i

                        '   Smooth transition to CF hemline
                        dpP0.X = FExtension
                        ' A line along the hem height joins the centre-front hem to the foot of
                        ' the scalloped edge.
                        dpP0.Y = CfHem.Y
                        AddLineBP(CfHem, dpP0)
                End Select

                '   if a straight hem, then add hem and side hem seams
                If udtStyleText.HemShape = "Straight" Then
                    ' The hem corner allowance is chosen by the text "Straight" rather than by the
                    ' HemShape code. It is drawn only for wrap shape 1 with no hemline treatment
                    ' and a positive seam allowance, as a vertical line SeamAll beyond FExtension
                    ' down HemAllowance, then a line back to the hem's X.
                    If udtStyle.HemlineTreatment = 0 Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyle.SkirtWrapShape = 1 Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If
                End If

                ' Every wrap shape except the rectangular one gets a front facing built from the
                ' centre points, side hem and extension.
                If Not udtStyle.SkirtWrapShape = 1 Then
                    SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
                End If
                Exit Sub
            Case Else
                '   Draw the front and side seams
                Select Case udtStyle.LClosure
                    ' Lower closures 0 and 5 put the centre front on a fold. With a box pleat, the
                    ' pleat edge is drawn at X = dPleatWidth, joined to the waist, and its hem
                    ' drops CfExtension further; that hem is a plain line when a non-godet hemline
                    ' treatment exists.
                    Case 0, 5
                        If udtStyle.CFBoxPleat = True Then
                            dpP0.X = dPleatWidth
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfHem.Y
                            AddLineBP(dpP0, dpP1)
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP1)
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfHem.Y - udtSetting.CfExtension
                            '   Hemline will be added below
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)
                            End If
                        End If

                        DrawCF(CfWaistPt, CfHem)
                        ' gActiveCAD.Last is called straight after DrawCF to get the handle for
                        ' SetMirrorLineXData, so nothing may be drawn between them. Mirror data is
                        ' set only without a box pleat.
                        If udtStyle.CFBoxPleat = False Then
                            gActiveCAD.Last(glEHandle0)
                            SetMirrorLineXData(glEHandle0)
                        End If

                        ' The place-on-fold text sits on the centre line, 2 above the hem.
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfHem.Y + 2
                        DrawPlaceOnFoldText(dpP0)

                        '   add waist seam
                        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
                            ' For a yoked type 3 garment of upper length 3, short ticks SeamAll
                            ' long are drawn along X=0, upward from the waist and downward from
                            ' the hem, and HemAllowance is ignored.
                            dpP1.X = 0
                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            DrawHemlineSeam(CfWaistPt, dpP1)

                            dpP1.X = 0
                            dpP1.Y = CfHem.Y - udtSetting.SeamAll
                            DrawHemlineSeam(CfHem, dpP1)
                        Else
                            ' With a positive seam allowance, an unpleated front gets a SeamAll
                            ' waist tick. A pleated front with no hemline treatment gets a box
                            ' SeamAll outside the pleat and CfExtension plus HemAllowance below
                            ' the hem. An unpleated hem tick is SeamAll deep for a non-godet
                            ' treatment and HemAllowance deep otherwise.
                            If udtSetting.SeamAll > 0 Then
                                If udtStyle.CFBoxPleat = False Then
                                    dpP1.X = 0
                                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    DrawHemlineSeam(CfWaistPt, dpP1)
                                End If

                                If udtStyle.CFBoxPleat = True Then
                                    If udtStyleText.HemlineTreatment = "None" Then
                                        dpP0.X = dPleatWidth + udtSetting.SeamAll
                                        dpP0.Y = CfHem.Y
                                        dpP1.X = dPleatWidth + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - udtSetting.CfExtension - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)

                                        dpP0.X = CfHem.X
                                        dpP0.Y = CfHem.Y - udtSetting.CfExtension - HemAllowance
                                        dpP1.X = dPleatWidth + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - udtSetting.CfExtension - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                Else
                                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                        dpP1.X = 0
                                        dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                        DrawHemlineSeam(CfHem, dpP1)
                                    Else
                                        dpP1.X = 0
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(CfHem, dpP1)
                                    End If
                                End If
                            End If
                        End If

                    ' These closures have a front extension: the centre-front line, then a
                    ' rectangle out to FExtension across the waist and hem. The hem edge is a
                    ' plain line only for the yoked type 3 garment of upper length 3; otherwise it
                    ' is drawn as a hemline seam.
                    Case 1, 2, 7, 8, 13, 14
                        DrawCF(CfWaistPt, CfHem)

                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(CfWaistPt, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        If giGarmentType = 3 And udtStyle.ULength = 3 Then
                            If udtStyleText.LStyle = "Yoked" Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemlineSeam(CfHem, dpP1)
                            End If
                        Else
                            DrawHemlineSeam(CfHem, dpP1)
                        End If

                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                        ' The hem corner box (SeamAll outside FExtension, HemAllowance below the
                        ' hem) is skipped for the yoked dress case. Otherwise it is drawn whenever
                        ' the seam allowance is positive, and both paths draw the same lines.
                        If giGarmentType = 3 And udtStyle.ULength = 3 Then
                            If udtStyleText.LStyle = "Yoked" Then
                                'NOTE||||||| Don't add anything to waist for Dress Yoke
                            Else
                                If udtSetting.SeamAll > 0 Then
                                    dpP0.X = FExtension + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)

                                    '   side hem seam
                                    dpP0.X = CfWaistPt.X
                                    dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            End If
                        Else
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)

                                '   side hem seam
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If

                    ' Closure 3 draws only a straight centre line, yet its hem box still reaches
                    ' SeamAll beyond the FExtension that GetExtensions set. Closure codes not
                    ' listed in this Select draw nothing.
                    Case 3

                        AddLineBP(CfWaistPt, CfHem)
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            '   side hem seam
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of EmpireFrontSeams, driven by BClosure. The centre back sits at X =
    ''' -gdBodyWidth, and pleats and extensions grow toward more negative X. CbWaistPt and CbHem are
    ''' ByRef, so pinning CbWaistPt.X also changes the caller's point. A train of style 2 replaces
    ''' all closure work with one centre-back line.
    ''' </summary>
    Friend Sub EmpireBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d,
                               LayerNum As Long, LayerColor As Color)
        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '   Set hemline extensions and waist extensions, according to style
        GetExtensions(FExtension, BExtension)
        ' The waist Y is the second argument here and FrontFinLength the first, the reverse of the
        ' front routine's call.
        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
        CbWaistPt.X = -gdBodyWidth
        dPleatWidth = udtSetting.PleatWidth
        ' Same choice as the front, except that the yoked type 3 garment of upper length 3 always
        ' takes SeamAll. Elsewhere, only hem shape 1 with no treatment and a lower style other
        ' than 20 takes HemWidth.
        If giGarmentType = 3 And udtStyle.ULength = 3 Then
            If udtStyleText.LStyle = "Yoked" Then
                HemAllowance = udtSetting.SeamAll
            Else
                Select Case udtStyle.HemShape
                    Case 1
                        If udtStyle.HemlineTreatment > 0 Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            Select Case udtStyle.LStyle
                                Case 20
                                    HemAllowance = udtSetting.SeamAll
                                Case Else
                                    HemAllowance = udtSetting.HemWidth
                            End Select
                        End If
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
            End If
        Else
            Select Case udtStyle.HemShape
                Case 1
                    If udtStyle.HemlineTreatment > 0 Then '
                        HemAllowance = udtSetting.SeamAll
                    Else
                        Select Case udtStyle.LStyle
                            Case 20
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                HemAllowance = udtSetting.HemWidth
                        End Select
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select
        End If

        '***HACK***This is to handle train edge extensions that were already added in calc
        '   that would get added twice.
        If udtStyle.TrainStyle = 2 Then
            ' For train style 2, one centre-back line from the waist to 0.75 below
            ' gdpMidFSideWaist.Y replaces the closure, fold and hem lines.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CbWaistPt.Y
            dpP1.X = -gdBodyWidth
            dpP1.Y = gdpMidFSideWaist.Y - 0.75
            AddLineBP(dpP0, dpP1)
        Else
            '   Draw the back and side seams
            Select Case udtStyle.BClosure
                ' Closure 0 folds the centre back. An optional box pleat sits dPleatWidth further
                ' out at X = -(gdBodyWidth + dPleatWidth), with its hem CbExtension below CbHem.
                Case 0
                    If udtStyle.CbBoxPleat = True Then
                        dpP0.X = -(gdBodyWidth + dPleatWidth)
                        dpP0.Y = CbWaistPt.Y
                        dpP1.X = -(gdBodyWidth + dPleatWidth)
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = -(gdBodyWidth + dPleatWidth)
                        dpP1.Y = CbWaistPt.Y
                        AddLineBP(CbWaistPt, dpP1)
                        dpP1.X = -(gdBodyWidth + dPleatWidth)
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension
                        '   Hemline will be added below
                        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                            AddLineBP(CbHem, dpP1)
                        Else
                            DrawHemlineSeam(CbHem, dpP1)
                        End If
                    End If

                    DrawCB(CbWaistPt, CbHem)
                    ' As on the front, gActiveCAD.Last must follow DrawCB directly so the handle
                    ' passed to SetMirrorLineXData belongs to the centre-back line; only unpleated
                    ' backs get it.
                    If udtStyle.CbBoxPleat = False Then
                        gActiveCAD.Last(glEHandle0)
                        SetMirrorLineXData(glEHandle0)
                    End If

                    '   Draw the back center seams
                    If udtSetting.SeamAll > 0 Then
                        ' With a pleat and no hemline treatment, the hem is boxed SeamAll outside
                        ' the pleat edge. Without a pleat, a SeamAll waist tick is drawn, plus a
                        ' hem tick that is SeamAll deep when any hemline treatment exists and
                        ' HemAllowance deep otherwise.
                        If udtStyle.CbBoxPleat = False Then
                            dpP1.X = CbHem.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawHemlineSeam(CbWaistPt, dpP1)
                        End If

                        If udtStyle.CbBoxPleat = True Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                dpP0.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP0.Y = CbHem.Y
                                dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)


                                dpP0.X = CbHem.X
                                dpP0.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                                dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        Else
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawHemlineSeam(CbWaistPt, dpP1)
                            If udtStyle.HemlineTreatment > 0 Then
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                DrawHemlineSeam(dpP0, dpP1)
                            Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If

                ' Closures 1 and 2 draw a plain centre-back line and a hem corner box SeamAll
                ' outside it and HemAllowance deep.
                Case 1, 2
                    AddLineBP(CbWaistPt, CbHem)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        '   side hem seam
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

                ' Closures 3 and 4 add a back extension: an outer edge at X = -(gdBodyWidth +
                ' BExtension), closed to the centre back at the waist and hem, and a hem box
                ' SeamAll further out. Other closure codes draw nothing here.
                Case 3, 4
                    DrawCB(CbWaistPt, CbHem)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)
                    DrawHemlineSeam(CbHem, dpP1)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    AddLineBP(dpP0, CbWaistPt)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbHem.Y
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        '   side hem seam
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the straight sheath front and then calls EmpireSheathSkirtBack. CalcFrontSkirtHemline
    ''' must run before EmpireFrontSeams, because the seam routine reads CfHem and, for wrap skirts,
    ''' FSideHem.
    ''' </summary>
    Friend Sub EmpireSheathSkirtFront()
        '   Used by:    8, 9, 10

        '   Set Layer & color
        GetLayer(iLayerNum, colLayerColor, 1)

        GetHip(FHip, BHip)

        '   setup BHip for calc
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 0.75
        FSideWaist.Y = 0

        '   Calc the sheath hemline
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        '   Draw the back and side seams
        EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        '   If tight fit, use same x coor for waist and hip (no dart req'd)
        If udtStyle.WaistFit = 3 Then
            ' A tight fit (WaistFit 3) snaps the side waist and side hip to the bodice side-waist
            ' X, removing the hip shaping. This happens after the seam routine, so only the side
            ' seam and the piece drawing below see it.
            FSideWaist.X = gdpFSideWaist.X
            FSideHip.X = gdpFSideWaist.X
        End If

        '   Draw the side seam and dart
        AddLineBP(gdpFSideWaist, FSideWaist)
        ' Without darts, the waist is one line from centre front to side waist. With darts, it
        ' stops at the right dart leg and resumes from the left leg, and the profile line and
        ' tucks fill the gap.
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                '   No dart
                AddLineBP(CfWaistPt, gdpFSideWaist)
            Case Else
                '   add the dart
                AddLineBP(CfWaistPt, gdpEmpireFRDart)
                AddLineBP(gdpEmpireFLDart, gdpFSideWaist)
        End Select

        '   if darted, then draw profile line
        If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)

        '   if the style is darted, draw the tucks
        If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(iLayerNum, colLayerColor)

        '   Draw the sheath front skirt piece
        DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

        '   Draw the piece name
        dpP0.X = -(FHip / 2)
        ' The label sits half the hip width left of centre front and 5 below the waist. The same
        ' piece number, 108, is handed to AddSeams.
        dpP0.Y = -5
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        '   add seams
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        ' The back is drawn only after the front, and its SeparatePieces call reads the FSideHip
        ' left here.
        EmpireSheathSkirtBack()
    End Sub

    ''' <summary>
    ''' Back sheath piece. The side hip sits BHip to the right of the centre back, and the side
    ''' waist 0.75 back toward it. Darts are drawn before the tight-fit snap and the side seam after
    ''' it, so WaistFit 3 still straightens the side seam.
    ''' </summary>
    Friend Sub EmpireSheathSkirtBack()
        '   Used by:    8, 9, 10

        '   Set Layer & color
        GetLayer(iLayerNum, colLayerColor, 2)

        GetHip(FHip, BHip)

        '   Setup BHip for calc
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 0.75
        BSideWaist.Y = 0

        '   Calc the sheath hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        '   Draw the back and side seams
        EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        '   Draw the side seam and dart
        Select Case udtStyle.NumBTorsoDarts
            Case 0
                '   No dart
                AddLineBP(CbWaistPt, gdpBSideWaist)
            Case Else
                AddLineBP(CbWaistPt, gdpEmpireBLDart)
                AddLineBP(gdpEmpireBRDart, gdpBSideWaist)
        End Select

        '   If tight fit, use same x coor for waist and hip (no dart req'd)
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = gdpBSideWaist.X
            BSideHip.X = gdpBSideWaist.X
        End If

        '   if darted, then draw profile line
        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)

        '   if the style is darted, draw the tucks
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(iLayerNum, colLayerColor)

        '   Draw the side seam
        AddLineBP(BSideWaist, gdpBSideWaist)

        '   Draw the sheath back skirt piece
        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        '   Draw the piece name
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        '   add back seam
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        '   Separate pattern pieces
        dpP0.X = FSideHip.X
        ' The separation point uses FSideHip.X set by the front routine, so this routine relies on
        ' the front having run first.
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Princess form of the sheath front. The centre panel runs from centre front to the right dart
    ''' leg on layer 1 as piece 108; the side panel runs from the left dart leg to the side seam on
    ''' layer 7 as piece 109. Each panel gets its own seams and label, and then the back is drawn.
    ''' </summary>
    Friend Sub EmpireSheathPrincessSkirtFront()
        '   Set up layer
        GetLayer(iLayerNum, colLayerColor, 1)

        '   Setup the sheath princess skirt
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        '   Setup bhip for calc
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 0.75
        FSideWaist.Y = 0

        '   Calc the sheath hemline
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        '   Draw the back and side seams
        EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        ' The layer is reset after the seam routine so the centre panel's dart edge lands on layer
        ' 1.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)

        '   Draw the select side seam leftto right (oriented to the pattern)
        AddLineBP(CfWaistPt, gdpEmpireFRDart)

        ' For a seated figure, a dart centre line at hip depth and two markings 0.5 above and
        ' below it are drawn across the centre panel, from centre front to the right dart leg.
        If udtMeas.SeatedFigure = True Then
            dpP0.X = CfWaistPt.X
            dpP0.Y = FSideHip.Y
            dpP1.X = gdpEmpireFRDart.X
            dpP1.Y = FSideHip.Y
            DrawDartCenter(dpP0, dpP1)
            dpP0.X = gdpEmpireFRDart.X
            dpP0.Y = FSideHip.Y + 0.5
            dpP1.X = CfWaistPt.X
            dpP1.Y = FSideHip.Y + 0.5
            DrawMarkings(dpP0, dpP1)
            dpP0.X = gdpEmpireFRDart.X
            dpP0.Y = FSideHip.Y - 0.5
            dpP1.X = CfWaistPt.X
            dpP1.Y = FSideHip.Y - 0.5
            DrawMarkings(dpP0, dpP1)
        End If

        ' From here on, lines go to the side-front panel's layer.
        GetLayer(iLayerNum, colLayerColor, 7)

        '   if tight fit, use same x coor for waist and hip (no dart req'd)
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = gdpFSideWaist.X
            FSideHip.X = gdpFSideWaist.X
        End If

        '   Draw the side seam and dart
        AddLineBP(gdpFSideWaist, FSideWaist)
        AddLineBP(gdpEmpireFLDart, gdpFSideWaist)

        '   Draw the grainline
        dpP0.X = FSideHip.X + 2
        ' The grainline runs 2 inside the side hip, from 2 below the waist to 2 above the side
        ' hem.
        dpP0.Y = FSideWaist.Y - 2
        dpP1.X = FSideHip.X + 2
        dpP1.Y = FSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        '   if the style is darted, draw the tucks
        EmpireSkirtPrincessFrontWaistDarts(gdpEmpireFRDart, gdpEmpireFLDart, gdpEmpireFRDart,
                                            gdpEmpireFLDart)
        '   ------ Princess side skirt does not get a tuck

        '   Draw the sheath front skirt piece
        DrawSheathPrincessFrontSkirt(FLDartPoint, gdpEmpireFRDart, gdpEmpireFLDart, FSideWaist,
                                      FHip)

        '   add seams
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
        ' Seams are added to both panels before their labels are placed.
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

        '   Draw the piece name
        dpP0.X = WaistRightDart.X - 1
        dpP0.Y = -5
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        dpP0.X = FSideHip.X + 2
        dpP0.Y = -5
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, 109)

        '   Separate pattern pieces
        dpP0.X = -3
        ' Only the side panel, 109, is moved, using the point (-3, 0).
        dpP0.Y = 0
        SeparatePieces(109, dpP0)

        EmpireSheathPrincessSkirtBack()
    End Sub

    ''' <summary>
    ''' Princess back. The centre panel runs from centre back to the left dart leg on layer 2 as
    ''' piece 112; the side panel runs from the right dart leg to the side seam on layer 8 as piece
    ''' 113.
    ''' </summary>
    Friend Sub EmpireSheathPrincessSkirtBack()
        '   Used by:    8, 9, 10
        '   Set up layer
        GetLayer(iLayerNum, colLayerColor, 2)

        '   Setup the sheath princess skirt
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetHip(FHip, BHip)

        '   Setup bhip for calc
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 0.75
        BSideWaist.Y = 0

        '   Calc the sheath hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        '   Draw the back and side seams
        EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        '   Draw the select side seam right to left (oriented to the pattern)
        AddLineBP(CbWaistPt, gdpEmpireBLDart)

        ' Lines from here on go to the side-back panel's layer.
        GetLayer(iLayerNum, colLayerColor, 8)

        '   if tight fit, use same x coor for waist and hip (no dart req'd)
        If udtStyle.WaistFit = 3 Then
            ' The tight-fit snap comes before the side seam so that seam is drawn straight.
            BSideWaist.X = gdpBSideWaist.X
            BSideHip.X = gdpBSideWaist.X
        End If

        '   Draw the side seam
        AddLineBP(BSideWaist, gdpBSideWaist)

        AddLineBP(gdpEmpireBRDart, gdpBSideWaist)

        '   if the style is darted, draw the tucks
        EmpireSkirtPrincessBackWaistDarts(gdpEmpireBLDart, gdpEmpireBRDart, gdpEmpireBLDart,
                                           gdpEmpireBRDart)
        '   ------ Side body uses largest tuck size

        '   Draw the sheath back skirt piece
        DrawSheathPrincessBackSkirt(BLDartPoint, gdpEmpireBRDart, gdpEmpireBLDart, BSideWaist, BHip)

        '   Draw the grainline for princess straight back skirt
        dpP0.X = BSideHip.X - 2
        ' The grainline runs 2 toward the centre back from the side hip, from 2 below the waist to
        ' 2 above the side hem.
        dpP0.Y = BSideWaist.Y - 2
        dpP1.X = BSideHip.X - 2
        dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        '   Draw the piece name
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = BSideHip.X - 4
        dpP0.Y = -5
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        '   Separate pattern pieces
        dpP0.X = -14
        ' The two back panels are moved separately: 112 by (-14, 0) and 113 by (-11, 0).
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        '   Separate pattern pieces
        dpP0.X = -11
        dpP0.Y = 0
        SeparatePieces(113, dpP0)
    End Sub

    ''' <summary>
    ''' Gathered skirt front: a straight-sided piece whose width comes from the gather ratio rather
    ''' than the hip, with all fullness at the side seam. The side edge starts RaiseWaist above the
    ''' waist line and runs straight down to the side hem at -FinLength.
    ''' </summary>
    Friend Sub EmpireSkirtGatheredFront()
        '   Set Layer & color
        GetLayer(iLayerNum, colLayerColor, 1)

        FrontFinLength = -udtSetting.FinLength
        Dim dSeamAll As Double = udtSetting.SeamAll
        ' The width is the gather ratio times a quarter of the eased waist. For SkirtGathers 1.5,
        ' WaistCir 28 and WaistEase 1: 1.5 * 29 / 4 = 10.875, so the side edge sits at X =
        ' -10.875.
        Dim dSkirtOffset As Double = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4

        '   All gathers at Side Seam/waistline

        '   Set up length to the hemline
        HemAllowance = udtSetting.HemWidth

        '   Set up the points for calc of skirt length
        FSideHip.X = -dSkirtOffset
        FSideHip.Y = udtSetting.RaiseWaist
        FSideHem.X = FSideHip.X
        FSideHem.Y = FrontFinLength

        ' The centre-front hem drops CfExtension below the side hem, and hem shape 2 drops it
        ' FrontHemDepth more. For example, FinLength 24, CfExtension 0 and FrontHemDepth 2 give
        ' -26, against a side hem at -24.
        CfHem.X = 0
        CfHem.Y = FrontFinLength - udtSetting.CfExtension

        Select Case udtStyle.HemShape
            Case 2
                CfHem.X = 0
                CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
        End Select

        '   Draw the back and side seams
        EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        ' Layer 1 is fetched again so the side edges land on the front layer after the seam
        ' routine.
        GetLayer(iLayerNum, colLayerColor, 1)
        AddLineBP(CfWaistPt, FSideHip)
        AddLineBP(FSideHip, FSideHem)

        ' Train style 2 draws a straight train hem; every other train style passes the two hem
        ' points to SkirtFrontHemShapes.
        Select Case udtStyle.TrainStyle
            Case 2
                CutOnTrainStraightFront(CfHem, FSideHem)
            Case Else
                SkirtFrontHemShapes(CfHem, FSideHem)
        End Select

        ' The label sits at X = -8, 3 below the centre waist.
        dpP0.X = -8
        dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        '   add seams
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)

        EmpireGatheredSkirtBack()
    End Sub

    ''' <summary>
    ''' Gathered back, using the same width formula. The side edge sits dSkirtOffset to the right of
    ''' the centre back at -gdBodyWidth, and hem shape 2 lowers the centre-back hem by
    ''' FrontHemDepth, as on the front.
    ''' </summary>
    Friend Sub EmpireGatheredSkirtBack()
        '   Set Layer & color
        GetLayer(iLayerNum, colLayerColor, 2)

        BackFinLength = -udtSetting.FinLength
        Dim dSkirtOffset As Double = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.CbExtension

        BSideHip.X = -(gdBodyWidth - dSkirtOffset)
        BSideHip.Y = udtSetting.RaiseWaist
        BSideHem.X = BSideHip.X
        BSideHem.Y = BackFinLength

        Select Case udtStyle.HemShape
            Case 2
                CbHem.X = -gdBodyWidth
                CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth
        End Select

        EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        AddLineBP(CbWaistPt, BSideHip)
        AddLineBP(BSideHip, BSideHem)

        ' Only the non-train path draws its own hem corner box here, HemWidth deep and SeamAll
        ' outside the centre back.
        Select Case udtStyle.TrainStyle
            Case 2
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)

                '   Hem
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - udtSetting.HemWidth
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        '   add seams
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)
        ' The piece is moved by one and a half skirt widths; with 10.875 that is X = -16.3125.
        dpP0.X = -(dSkirtOffset * 1.5)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Draws one panel of an eight-panel skirt with its hip slash marked, standing with the hem at
    ''' Y=0 and the waist at Y=FinLength. Unlike the other fronts, it calls no back routine and
    ''' finishes with EightPanelFacing. Any exception is reported through GeneralError with this
    ''' method's name.
    ''' </summary>
    Friend Sub EmpirePanelSkirtFront()
        '   Panel sheath (eight piece) skirt with slash to the hip marked on the drawing
        Try
            '   Set Layer & color
            GetLayer(iLayerNum, colLayerColor, 1)

            Dim dsheathlength As Double
            dsheathlength = udtSetting.FinLength + 3
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            '   Setup bhip for calc
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            FSideWaist.X = FSideHip.X + 0.75
            FSideWaist.Y = 0
            CfWaistPt.X = 0
            CfWaistPt.Y = udtSetting.FinLength

            '   Draw along the side - waistline
            FHip = Math.Abs(FSideHip.X)
            ' FHip is made positive from the side hip X. The side waist then sits half the front
            ' waist to the left of centre front, at waist height.
            FSideWaist.X = CfWaistPt.X - (FWaist / 2)
            FSideWaist.Y = CfWaistPt.Y

            ' Each side flares out by half the hip-waist difference, and the hem adds 2 more. With
            ' FHip 9 and FWaist 6, the side waist is at -3, the side hip at -4.5, the inner hip at
            ' 1.5, the side hem at -6.5 and the inner hem at 3.5.
            FSideHip.X = FSideWaist.X - ((FHip - FWaist) / 2)
            FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

            Dim ptHipInner, ptHemInner As Point2d
            ptHipInner.X = (FHip - FWaist) / 2
            ptHipInner.Y = FSideHip.Y

            '   Draw the hem
            FSideHem.X = FSideHip.X - 2
            FSideHem.Y = 0

            ptHemInner.X = ptHipInner.X + 2
            ptHemInner.Y = FSideHem.Y

            '   Draw the center line
            LegLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' The raised top edge is centred over the waist line and is one eighth of twice the
            ' combined empire waist lengths. With lengths 7 and 7 and a 3-unit waist, 28/8 = 3.5,
            ' and (3.5 - 3)/2 = 0.25 overhang per side. The edge therefore runs from X = 0.25 to
            ' -3.25, 3.5 long, RaiseWaist above the waist.
            Dim AVerageCircumferenceforNekLine As Double
            AVerageCircumferenceforNekLine = (((gdEmpireFWaistLength + gdEmpireBWaistLength) * 2) / 8)
            AVerageCircumferenceforNekLine = (AVerageCircumferenceforNekLine - LegLength) / 2
            dpP0.X = CfWaistPt.X + AVerageCircumferenceforNekLine
            dpP0.Y = CfWaistPt.Y + udtSetting.RaiseWaist
            dpP1.X = FSideWaist.X - AVerageCircumferenceforNekLine
            dpP1.Y = FSideWaist.Y + udtSetting.RaiseWaist
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP0, CfWaistPt)
            AddLineBP(dpP1, FSideWaist)

            '   Mark FSideWaist
            CircleMarking(CfWaistPt)
            CircleMarking(FSideWaist)


            '   Draw remaining segments
            AddLineBP(FSideWaist, FSideHip)
            ' The inner edge runs straight from the inner hip point up to the centre waist, while
            ' the side edge bends at the side hip.
            AddLineBP(ptHipInner, CfWaistPt)
            AddLineBP(FSideHip, FSideHem)
            AddLineBP(ptHipInner, ptHemInner)

            '   Mark FSideHip and the inner hip point
            FilledRectangleMarking(FSideHip)
            FilledRectangleMarking(ptHipInner)

            '   Grainline
            dpP0.X = FSideWaist.X / 2
            ' The grainline runs down the middle of the waist width, from 2 below the waist to the
            ' hem at Y=0.
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideWaist.X / 2
            dpP1.Y = FSideHem.Y
            DrawGrainline(dpP0, dpP1)

            '   Points for the hem pleats
            dpP0.X = FSideWaist.X / 2
            ' Both hem corners are joined to a point 3 below the hem, under the grainline.
            dpP0.Y = FSideHem.Y - 3
            AddLineBP(FSideHem, dpP0)
            AddLineBP(ptHemInner, dpP0)

            '   Mark FSideHem and the inner hem point
            FilledCircleMarking(FSideHem)
            FilledCircleMarking(ptHemInner)

            '   add seams
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)


            '   Eight panel facing
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Eight Panel"
            DrawStyleText(dpP0, 108)


            ' The facing is built from the same four hip and hem points just drawn.
            EightPanelFacing(FSideHip, FSideHem, ptHipInner, ptHemInner)
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Tiered flounced skirt front. It draws the sheath upper with darts, splits the length below
    ''' the hip into equal steps to mark the tiers, and cuts the side seam at the last tier point.
    ''' It then draws the back and hands the step size to the chosen flounce routine. Exceptions
    ''' from the back and flounce routines are also caught here and reported under this method's
    ''' name.
    ''' </summary>
    Friend Sub EmpireFlouncedSkirtFront()
        Dim dOffset As Double
        Try
            '   Set Layer & color
            GetLayer(iLayerNum, colLayerColor, 1)

            GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
            GetHip(FHip, BHip)

            CfWaistPt.X = 0
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth

            '   Setup FHip for calc
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            FSideWaist.X = FSideHip.X + 0.75
            FSideWaist.Y = 0

            '   Calc the sheath hemline
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            '   Draw the side seam and dart
            AddLineBP(CfWaistPt, gdpEmpireFRDart)

            '   Draw the select side seam (oriented to the pattern)
            AddLineBP(gdpFSideWaist, FSideWaist)
            AddLineBP(gdpEmpireFLDart, gdpFSideWaist)

            '   if darted, then draw profile line
            If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)

            '   All styles get tucks, until constrained further
            '   if the style is darted, draw the tucks
            If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(108,
                                                                           colLFront)

            ' LegLength is the vertical span from RaiseWaist below the waist down to the
            ' calculated side hem.
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - udtSetting.RaiseWaist
            dpP1.X = 0
            dpP1.Y = FSideHem.Y
            LegLength = LINELENGTH(dpP0, dpP1)

            ' NumTiers n divides LegLength - HipDepth + RaiseWaist into n+2 steps, starting
            ' HipDepth + RaiseWaist below the waist, and marks n+1 points. For waist Y 0,
            ' RaiseWaist 1, HipDepth 8 and side hem -25, LegLength is 24, and one tier gives (24 -
            ' 8 + 1)/3 ≈ 5.67. A tier count other than 1 to 3 leaves dOffset at 0 and draws no
            ' tiers or centre line.
            Select Case udtStyle.NumTiers
                Case 1
                    dOffset = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y

                    ' Locate receives one and two steps along the centre line, from dpP0 toward
                    ' dpP1, for P0 and P1.
                    Locate(dpP0, dpP1, dOffset, P0)
                    Locate(dpP0, dpP1, dOffset * 2, P1)

                    ' Hip and intermediate tier markings run across to the side hip X. The last
                    ' point gets a plain line and becomes both the new side hem height and the end
                    ' of the centre-front line that gets mirror data. CfWaistPt.X is 0 here, so
                    ' this start matches the 0 used by the other cases.
                    dpP0.X = CfWaistPt.X
                    dpP0.Y = FSideHip.Y
                    DrawMarkings(dpP0, FSideHip)
                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    DrawMarkings(P0, dpP0)
                    dpP0.X = 0
                    dpP0.Y = P1.Y
                    AddLineBP(dpP0, P1)

                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P1.Y
                    DrawCF(CfWaistPt, P1)
                    gActiveCAD.Last(glEHandle0)
                    SetMirrorLineXData(glEHandle0)
                Case 2
                    dOffset = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y

                    Locate(dpP0, dpP1, dOffset, P0)
                    Locate(dpP0, dpP1, dOffset * 2, P1)
                    Locate(dpP0, dpP1, dOffset * 3, P2)
                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    DrawMarkings(dpP0, FSideHip)
                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    DrawMarkings(P0, dpP0)
                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    DrawMarkings(P1, dpP0)
                    dpP0.X = 0
                    dpP0.Y = P2.Y
                    AddLineBP(dpP0, P2)

                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P2.Y
                    DrawCF(CfWaistPt, P2)
                    gActiveCAD.Last(glEHandle0)
                    SetMirrorLineXData(glEHandle0)
                Case 3
                    dOffset = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y

                    Locate(dpP0, dpP1, dOffset, P0)
                    Locate(dpP0, dpP1, dOffset * 2, P1)
                    Locate(dpP0, dpP1, dOffset * 3, P2)
                    Locate(dpP0, dpP1, dOffset * 4, P3)
                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    DrawMarkings(dpP0, FSideHip)
                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    DrawMarkings(P0, dpP0)
                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    DrawMarkings(P1, dpP0)
                    dpP0.X = FSideHip.X
                    dpP0.Y = P2.Y
                    DrawMarkings(P2, dpP0)
                    dpP0.X = 0
                    dpP0.Y = P3.Y
                    AddLineBP(dpP0, P3)

                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P3.Y
                    DrawCF(CfWaistPt, P3)
                    gActiveCAD.Last(glEHandle0)
                    SetMirrorLineXData(glEHandle0)
            End Select

            '   Draw Front Initial Hip and Tier 1 Hem Lines
            dpP1.X = FSideHip.X
            ' The side seam curves from side waist to side hip through a point 0.25 above the hip,
            ' then runs straight down to the tier hem.
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            dpP1.X = 0
            dpP1.Y = FSideHem.Y
            AddLineBP(FSideHem, dpP1)
            ' The front hem width is stored globally without any extension, unlike the back's
            ' gdBHemline.
            gdFHemline = LINELENGTH(FSideHem, dpP1)

            '   draw the piece name
            dpP0.X = -(FHip / 2)
            dpP0.Y = -5
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            '   add seams
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The back must be drawn before the flounces, because PetalHemline reads BSideHip.X,
            ' which the back routine sets. With gdBodyWidth 20 and BHip 8, BSideHip.X is -12, so
            ' the petal gets FHip and 20 - 12 = 8.
            EmpireFlouncedSkirtBack()

            'Add Flounces to the front
            Select Case udtStyleText.SkirtFlounce
                ' The flounce is chosen by the text of SkirtFlounce, and any other text adds none.
                ' Every choice except Gathered gets the tier step dOffset, which is 0 when
                ' NumTiers matched no case.
                Case "Circular"

                    '   Flounce Treatments
                    CircularRuffles(dOffset)
                Case "Gathered"
                    StraightRuffles()
                Case "Pleated"
                    KnifePleatedHem(dOffset)
                Case "Handkerchief"
                    HandkerchiefFlounce(dOffset)
                Case "Petal"
                    PetalHemline(dOffset, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))
            End Select
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the flounced front, run from it. It uses the same tier split along the
    ''' centre back at X = -gdBodyWidth and closes with a plain centre-back line instead of a fold
    ''' line.
    ''' </summary>
    Friend Sub EmpireFlouncedSkirtBack()
        '   Set Layer & color
        GetLayer(iLayerNum, colLayerColor, 2)

        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
        GetHip(FHip, BHip)

        '   Setup BHip for calc
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 0.75
        BSideWaist.Y = 0

        '   Calc the sheath hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        '   Draw the side seam and dart
        AddLineBP(CbWaistPt, gdpEmpireBLDart)

        '   Draw the select side seam (oriented to the pattern)
        AddLineBP(gdpEmpireBRDart, gdpBSideWaist)

        '   if darted, then draw profile line
        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)

        '   if the style is darted, draw the tucks
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(112, colLBack)

        ' The side seam from the bodice side waist is drawn after the dart work, on the current
        ' layer.
        AddLineBP(BSideWaist, gdpBSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y - udtSetting.RaiseWaist
        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y
        LegLength = LINELENGTH(dpP0, dpP1)

        Dim dOffset As Double
        Select Case udtStyle.NumTiers
            Case 1
                dOffset = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                Locate(dpP0, dpP1, dOffset, P0)
                Locate(dpP0, dpP1, dOffset * 2, P1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                DrawMarkings(P0, dpP0)
                dpP0.X = -gdBodyWidth
                dpP0.Y = P1.Y
                AddLineBP(dpP0, P1)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P1.Y
                AddLineBP(CbWaistPt, P1)
            Case 2
                dOffset = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                Locate(dpP0, dpP1, dOffset, P0)
                Locate(dpP0, dpP1, dOffset * 2, P1)
                Locate(dpP0, dpP1, dOffset * 3, P2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                DrawMarkings(P1, dpP0)
                dpP0.X = -gdBodyWidth
                dpP0.Y = P2.Y
                AddLineBP(dpP0, P2)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P2.Y
                AddLineBP(CbWaistPt, P2)

            Case 3
                dOffset = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                Locate(dpP0, dpP1, dOffset, P0)
                Locate(dpP0, dpP1, dOffset * 2, P1)
                Locate(dpP0, dpP1, dOffset * 3, P2)
                Locate(dpP0, dpP1, dOffset * 4, P3)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                DrawMarkings(P1, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P2.Y
                DrawMarkings(P2, dpP0)
                dpP0.X = -gdBodyWidth
                dpP0.Y = P3.Y
                AddLineBP(dpP0, P3)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P3.Y
                AddLineBP(CbWaistPt, P3)
        End Select

        '   Draw Back Initial Hip and Tier 1 Hem Lines
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y
        AddLineBP(BSideHem, dpP1)
        ' The back hem width includes gdBHemlineExt, which the front's gdFHemline does not.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt

        '   draw the piece name
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        '   add seam
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        '   Separate pattern pieces
        dpP0.X = BSideHip.X
        ' BSideHip.X also sets where SeparatePieces moves the back; the flounced front later reads
        ' the same field for the petal width.
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Front yoke on layer 3 as piece 111. After the hemline calculation, CfHem and FSideHem are
    ''' raised to hip depth, so the piece ends there. The side edge is chosen by comparing that
    ''' bottom with the lower front dart length and the hip depth, and CfHem closes it with a
    ''' straight line.
    ''' </summary>
    Friend Sub EmpireYokedSkirtFront()
        '   Grainline is straight, boxed pleat, no touch ups

        '   Set Layer & color
        GetLayer(iLayerNum, colLayerColor, 3)

        ' The waist height is fetched first so the branch tests below compare against the final
        ' centre waist.
        GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = (udtSetting.HemWidth)
        GetHip(FHip, BHip)

        '   Setup FHip for calc
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 0.75
        FSideWaist.Y = 0

        '   Calc the sheath hemline
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        ' The yoke bottom is hip depth; the calculated hem Ys are discarded.
        CfHem.Y = FSideHip.Y
        FSideHem.Y = CfHem.Y

        '   Draw the back and side seams
        EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        GetLayer(iLayerNum, colLayerColor, 3)

        AddLineBP(gdpFSideWaist, FSideWaist)
        AddLineBP(CfWaistPt, gdpEmpireFRDart)
        AddLineBP(gdpEmpireFLDart, gdpFSideWaist)

        '   if darted, then draw profile line
        If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)

        '   if the style is darted, draw the tucks
        If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(111, colLCFront)

        ' When the yoke bottom is above the dart length, LocatePtArc is given |LYokeDepth| on the
        ' waist-to-hip curve, and the result's Y is pinned to the yoke bottom. For fits 1 and 2,
        ' the side is a line when the waist is left of that point or within 0.1 of it in X, and
        ' otherwise an arc bulging 0.25; other fits use a line.
        If FSideHem.Y > -udtSetting.LFDartLength Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(udtSetting.LYokeDepth), FSideHem)
            FSideHem.Y = CfHem.Y
            Select Case udtStyle.WaistFit
                Case 1, 2
                    If FSideWaist.X < FSideHem.X Then
                        AddLineBP(FSideWaist, FSideHem)
                    Else
                        If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    End If
                Case Else
                    AddLineBP(FSideWaist, FSideHem)
            End Select
            FilledRectangleMarking(FSideHem)
        Else
            ' Exactly at hip depth below the centre waist, no point is located. FSideHem keeps its
            ' X from the hemline calculation and follows the same line-or-arc rule.
            If FSideHem.Y = CfWaistPt.Y - udtSetting.HipDepth Then
                FSideHem.Y = CfHem.Y
                Select Case udtStyle.WaistFit
                    Case 1, 2
                        If FSideWaist.X < FSideHem.X Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Case Else
                        AddLineBP(FSideWaist, FSideHem)
                End Select
                FilledRectangleMarking(FSideHem)
            Else
                ' Above hip depth in this branch, the signed LYokeDepth locates the side point,
                ' and its Y is kept as found.
                If FSideHem.Y > CfWaistPt.Y - udtSetting.HipDepth Then

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.LYokeDepth, FSideHem)
                    Select Case udtStyle.WaistFit
                        Case 1, 2
                            If FSideWaist.X < FSideHem.X Then
                                AddLineBP(FSideWaist, FSideHem)
                            Else
                                If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            End If
                        Case Else
                            AddLineBP(FSideWaist, FSideHem)
                    End Select
                    FilledRectangleMarking(FSideHem)
                Else

                    ' Below hip depth, the side runs from waist to hip (a line, or an arc through
                    ' a point 0.25 above the hip), then straight down to the yoke bottom, and the
                    ' hip gets the rectangle marking.
                    FSideHem.Y = CfHem.Y

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    Select Case udtStyle.WaistFit
                        Case 1, 2
                            If FSideWaist.X < FSideHem.X Then
                                AddLineBP(FSideWaist, FSideHip)
                            Else
                                If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    AddLineBP(FSideWaist, FSideHip)
                                Else
                                    AddArcBP(FSideWaist, dpP1, FSideHip)
                                End If
                            End If
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select

                    AddLineBP(FSideHip, FSideHem)
                    FilledRectangleMarking(FSideHip)
                End If
            End If
        End If

        AddLineBP(CfHem, FSideHem)

        '   draw the piece name
        dpP0.X = -(FHip / 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 111)

        '   add seam
        If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)

        '   Separate pattern pieces
        dpP0.X = 0
        ' Piece 111 is moved up by twice RaiseWaist.
        dpP0.Y = udtSetting.RaiseWaist * 2
        SeparatePieces(111, dpP0)

        EmpireYokedSkirtBack()
    End Sub

    ''' <summary>
    ''' Back yoke on layer 4 as piece 115, cut at hip depth and tested against the lower back dart
    ''' length. The X comparisons are reversed because the side lies to the right of the centre
    ''' back.
    ''' </summary>
    Friend Sub EmpireYokedSkirtBack()
        '   Set Layer & color
        GetLayer(iLayerNum, colLayerColor, 4)

        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
        GetHip(FHip, BHip)

        '   Setup BHip for calc
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 0.75
        BSideWaist.Y = 0

        '   Calc the sheath hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' Only CbHem is raised here; BSideHem keeps its calculated Y until a branch below pins it.
        CbHem.Y = BSideHip.Y

        '   Draw the back and side seams
        EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        '   Draw the select side seam (oriented to the pattern)
        AddLineBP(CbWaistPt, gdpEmpireBLDart)
        AddLineBP(gdpBSideWaist, BSideWaist)
        AddLineBP(gdpEmpireBRDart, gdpBSideWaist)

        '   if darted, then draw profile line
        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)

        '   if the style is darted, draw the tucks
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(115, colLCBack)

        ' Same branch structure as the front yoke; here the located point's Y is pinned to the
        ' yoke bottom in the first and third branches.
        If BSideHem.Y > -udtSetting.LBDartLength Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, Math.Abs(udtSetting.LYokeDepth), BSideHem)
            BSideHem.Y = CbHem.Y
            Select Case udtStyle.WaistFit
                Case 1, 2
                    If BSideWaist.X > BSideHem.X Then
                        AddLineBP(BSideWaist, BSideHem)
                    Else
                        If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    End If
                Case Else
                    AddLineBP(BSideWaist, BSideHem)
            End Select
            FilledRectangleMarking(BSideHem)
        Else
            If BSideHem.Y = CbWaistPt.Y - udtSetting.HipDepth Then
                BSideHem.Y = CbHem.Y
                Select Case udtStyle.WaistFit
                    Case 1, 2
                        If BSideWaist.X > BSideHem.X Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Case Else
                        AddLineBP(BSideWaist, BSideHem)
                End Select
                FilledRectangleMarking(BSideHem)
            Else
                If BSideHem.Y > CbWaistPt.Y - udtSetting.HipDepth Then
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.LYokeDepth, BSideHem)
                    BSideHem.Y = CbHem.Y
                    Select Case udtStyle.WaistFit
                        Case 1, 2
                            If BSideWaist.X > BSideHem.X Then
                                AddLineBP(BSideWaist, BSideHem)
                            Else
                                If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            End If
                        Case Else
                            AddLineBP(BSideWaist, BSideHem)
                    End Select
                    FilledRectangleMarking(BSideHem)
                Else
                    BSideHem.Y = CbHem.Y

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    Select Case udtStyle.WaistFit
                        Case 1, 2
                            ' This last branch compares against the arc point's X and has no 0.1
                            ' tolerance.
                            If BSideWaist.X > dpP1.X Then
                                AddLineBP(BSideWaist, BSideHip)
                            Else
                                AddArcBP(BSideWaist, dpP1, BSideHip)
                            End If
                        Case Else
                            AddLineBP(BSideWaist, BSideHip)
                    End Select
                    AddLineBP(BSideHip, BSideHem)
                    FilledRectangleMarking(BSideHip)
                End If
            End If
        End If

        AddLineBP(CbHem, BSideHem)

        '   draw the piece name
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 115)

        '   add seams
        If udtSetting.SeamAll > 0 Then AddSeams(115, colLCBack, True)

        '   Separate pattern pieces
        dpP0.X = -4
        dpP0.Y = udtSetting.RaiseWaist * 2
        SeparatePieces(115, dpP0)
    End Sub

    ''' <summary>
    ''' Scarf-hem front: a sheath upper whose side hem is pushed out to twice the hip width, so the
    ''' hem slopes from the centre-front hem to X = -2*FHip. The local CfHem and FSideHem shadow the
    ''' module fields. The module copies therefore stay untouched, and the wrap case in
    ''' EmpireFrontSeams reads the module FSideHem rather than this one.
    ''' </summary>
    Friend Sub EmpireScarfHemFront()
        '   Calculate the waistlines
        GetLayer(iLayerNum, colLayerColor, 1)

        Dim CfHem As Point2d
        Dim FSideHem As Point2d

        GetHip(FHip, BHip)
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 0.75
        FSideWaist.Y = 0
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        '   Draw the back and side seams
        EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)

        '   If tight fit, use same x coor for waist and hip (no dart req'd)
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = gdpFSideWaist.X
            FSideHip.X = gdpFSideWaist.X
        End If

        '   Pushes the cloth ending
        FSideHem.X = -(FHip * 2)

        '   Draw the sid seam and dart
        AddLineBP(gdpFSideWaist, FSideWaist)
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(CfWaistPt, gdpFSideWaist)
            Case Else
                AddLineBP(CfWaistPt, gdpEmpireFRDart)
                AddLineBP(gdpEmpireFLDart, gdpFSideWaist)
        End Select

        '   if darted, then draw profile line
        If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)
        '   if the style is darted, draw the tucks
        If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(108, colLFront)

        '   Draw the side seam and hem line
        AddLineBP(FSideWaist, FSideHem)
        ' gdFHemline stores the sloped hem length, which the back reuses as its hem width; for
        ' example, CfHem at (0, -24) and a side hem at (-18, -24) give 18.
        AddLineBP(CfHem, FSideHem)
        gdFHemline = LINELENGTH(CfHem, FSideHem)

        '   draw the piece name
        dpP0.X = -(FHip / 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        '   add seams
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        ' The back must follow the front because it reads gdFHemline.
        EmpireScarfHemBack()
    End Sub

    ''' <summary>
    ''' Back scarf piece, run from the front. The hem points come from CalcBackSkirtHemline into
    ''' locals, and the side hem X is then set gdFHemline to the right of the centre-back hem, so
    ''' the back hem spans the front hem's length.
    ''' </summary>
    Friend Sub EmpireScarfHemBack()
        Dim INITIALHEMPOINT As Point2d
        Dim INITIALSIDEHEMPOINT As Point2d

        '   Calculate the waistlines
        GetLayer(iLayerNum, colLayerColor, 2)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        '   Calc the sheath hemline
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 0.75
        BSideWaist.Y = 0
        ' Only the local hem points are filled, so the module CbHem and BSideHem keep their
        ' earlier values.
        CalcBackSkirtHemline(INITIALHEMPOINT, BSideHip, INITIALSIDEHEMPOINT)

        '   Pushing the cloth ending to uncut bolt edge of fabric
        INITIALSIDEHEMPOINT.X = INITIALHEMPOINT.X + gdFHemline

        '   Draw the back and side seams
        EmpireBackSeams(CbWaistPt, INITIALHEMPOINT, iLayerNum, colLayerColor)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)

        '   Draw the side seam and dart
        Select Case udtStyle.NumBTorsoDarts
            Case 0
                '   No dart
                AddLineBP(CbWaistPt, gdpBSideWaist)
            Case Else
                AddLineBP(CbWaistPt, gdpEmpireBLDart)
                AddLineBP(gdpEmpireBRDart, gdpBSideWaist)
        End Select

        '   if tight fit, use same x coor for waist and hip (no dart req'd)
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = gdpBSideWaist.X
            BSideHip.X = gdpBSideWaist.X
        End If

        '   if darted, then draw profile line
        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)
        '   if the style is darted, draw the tucks
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(112, colLBack)

        ' The side seam runs straight from the side waist to the pushed-out side hem, with no hip
        ' point on it.
        AddLineBP(BSideWaist, gdpBSideWaist)
        AddLineBP(BSideWaist, INITIALSIDEHEMPOINT)
        AddLineBP(INITIALHEMPOINT, INITIALSIDEHEMPOINT)

        '   draw the piece name
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        '   add seam
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        '   Separate the pattern pieces
        dpP0.X = -(gdBodyWidth + 3)
        ' The back is moved 3 beyond its centre back.
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub
End Module
