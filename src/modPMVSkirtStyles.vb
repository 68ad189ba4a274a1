''' <summary>
''' Draws skirt pattern pieces on the active CAD drawing: straight, gathered, circle, handkerchief,
''' sarong, slash-waist, stretch-yoke, flared and tankini midriff skirts. A piece routine selects a
''' layer and color, computes its key points, draws construction lines and markings, adds seam
''' allowances when SeamAll is positive and places the piece name. Most piece routines then call
''' SeparatePieces with an offset. The private fields are shared scratch state:
''' GetKnitSkirtDimensions is handed the waist and hip fields, and PMVSkirtFrontSeams and
''' PMVSkirtBackSeams take the hem points ByRef and move them. A routine therefore has to set its
''' hem point before calling a seam routine, and it sees the moved value afterwards.
''' </summary>
Module modPMVSkirtStyles
    '************************************************************************************************
    '   modPMVSkirtStyles
    '
    '   This module contains Skirt Styles Code program
    '   Date:   4/1/2008
    '************************************************************************************************
    ' ****************************************
    ' Private Variables
    ' ****************************************
    Private HemAllowance As Double
    ''' <summary>
    ''' Center-front hem point. PMVSkirtFrontSeams receives this field ByRef, sets X to 0 and lowers
    ''' Y by CfExtension, so after that call it no longer holds the value the hemline routine
    ''' produced.
    ''' </summary>
    Private CfHem As Point2d
    ''' <summary>
    ''' Center-back hem point. PMVSkirtBackSeams receives this field ByRef, sets X to -gdBodyWidth
    ''' and lowers Y by CbExtension.
    ''' </summary>
    Private CbHem As Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are throwaway endpoints, arc control points and text positions. They are
    ''' reassigned between drawing steps, so their values carry no meaning from one step to the
    ''' next.
    ''' </summary>
    Private dpP0 As Point2d     'Point
    Private dpP1 As Point2d     'Point
    Private dpP2 As Point2d     'Point
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    ''' <summary>
    ''' FHip and BHip are set from the hip points in SlashWaistSkirt; TankiniMidriffSkirtBack also
    ''' passes FHip to GetHip.
    ''' </summary>
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' FWaist and BWaist are handed to GetKnitSkirtDimensions and GetWaist. The sarong routines
    ''' read FWaist to size the front extension.
    ''' </summary>
    Private FWaist As Double
    Private BWaist As Double
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    ''' <summary>
    ''' Angle from INCHtoRAD in the flared skirt routines. The front applies it as -dAngle and the
    ''' back as +dAngle, so the two side seams rotate in opposite directions.
    ''' </summary>
    Private dAngle As Double 'Degrees
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FSideWaist As Point2d
    Private DartPt1 As Point2d
    ''' <summary>
    ''' Reused as a distance: the side-seam radius in the flared skirts, the arc length in the
    ''' handkerchief yoke, and the leg-point spacing in the slash-waist skirt.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' P0 to P4 receive points computed by LinePt and LocatePtArc in the handkerchief and sarong
    ''' left-front routines.
    ''' </summary>
    Private P0 As Point2d      'Point
    Private P1 As Point2d      'Point
    Private P2 As Point2d      'Point
    Private P3 As Point2d      'Point
    Private P4 As Point2d      'Point
    ''' <summary>
    ''' Front extension width. GetExtensions fills it in the seam, circle and tankini routines,
    ''' while the sarong fronts set it to FWaist - 2 directly. PMVHandkerchiefSkirt reads it without
    ''' refreshing it, so it uses the last value stored.
    ''' </summary>
    Private FExtension As Double
    ''' <summary>
    ''' PMVSkirtBackSeams sets this to zero instead of taking it from GetExtensions.
    ''' </summary>
    Private BExtension As Double

    ''' <summary>
    ''' Draws the center-front line, the optional place-on-fold label and the hem allowance corner
    ''' for the front piece, chosen by LClosure, style name and hemline treatment. Both parameters
    ''' are ByRef and shadow the module fields of the same names; callers pass those fields, so the
    ''' change to CfHem made here is visible to them. As side effects it sets the shared
    ''' HemAllowance and FExtension.
    ''' </summary>
    Friend Sub PMVSkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)
        'Purpose:
        'Add Center Front Seam Allowance
        'Add Side Front Seam Allowance

        Dim WBThickness As Double

        Select Case udtStyle.LWaist
            Case 3 'elastic
                WBThickness = udtSetting.ElasticWidth * 2
            Case 10 'Elastic in channel
                WBThickness = udtSetting.WaistbandWidth + 0.5
        End Select

        ' Fills FExtension. The overlap branch (closure 2) and the 1, 8, 13 branch below use it as
        ' the X of the extension edge.
        Call GetExtensions(FExtension, BExtension)

        'Hemline
        Select Case giGarmentType
            Case 6
                'Jumper

                If udtStyleText.HemlineTreatment = "None" Then

                    If udtStyleText.LStyle = "Petticoat" Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If

                Else
                    HemAllowance = udtSetting.SeamAll
                End If
            Case Else
                HemAllowance = udtSetting.SeamAll
        End Select

        'Front seam
        gActiveCAD.SetLayer(-1, 108&)
        gActiveCAD.SetColor(-1, colLFront)

        ' The hem point is pinned to the center line X = 0 and lowered by CfExtension; for
        ' example, Y 0 with CfExtension 0.5 becomes -0.5. Because the change is applied to the
        ' current Y, calling this routine twice on the same CfHem lowers it twice.
        CfHem.X = 0.0#
        CfHem.Y = CfHem.Y - udtSetting.CfExtension

        ' LClosure selects the center-front treatment. Values 0, 4 and 5 give a center line; 2,
        ' and 1, 8, 13, add an extension of width FExtension; 3, 9, 10 draw the center line with
        ' AddLineBP and a hem corner. Any other value draws nothing in this Select.
        Select Case udtStyle.LClosure

            Case 0, 4, 5
                'Generate a Center Front Line

                If udtStyleText.LStyle = "Gored" Then

                    dpP0.X = 0.0#
                    dpP0.Y = CfWaistPt.Y 'control point
                    Call DrawCF(dpP0, CfHem)

                    dpP0.X = 0.0#
                    dpP0.Y = 2
                    Call DrawPlaceOnFoldText(dpP0)

                Else

                    dpP0.X = 0.0#
                    dpP0.Y = CfWaistPt.Y 'control point

                    'cut the front as two or one piece

                    If udtSetting.CfDrop <> udtSetting.SsDrop Then 'open front
                        Call AddLineBP(dpP0, CfHem)
                    Else 'cut on the fold
                        Call DrawCF(dpP0, CfHem)

                        dpP0.X = 0.0#
                        dpP0.Y = 2
                        Call DrawPlaceOnFoldText(dpP0)

                    End If
                End If

                'Seam
                If udtSetting.SeamAll > 0.0# Then
                    'Center Front
                    If udtStyleText.HemlineTreatment = "None" Then
                        If udtStyleText.LStyle = "Gored" Then
                            dpP1.X = 0.0#
                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            Call DrawCF(CfWaistPt, dpP1)
                        Else
                            dpP1.X = CfWaistPt.X
                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            'cut the front as two or one piece
                            If udtSetting.CfDrop = udtSetting.SsDrop Then 'open front
                                Call DrawCF(CfWaistPt, dpP1)
                            End If
                        End If
                    End If

                    'side seam
                    If udtStyle.HemlineTreatment > 0 Then
                        'Hemline

                        dpP1.X = CfHem.X
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(CfHem, dpP1)
                    Else 'if HemlineTreatment = 0

                        If Not giGarmentType = 1 Then

                            If udtStyleText.LStyle = "Gored" Then
                                dpP1.X = CfHem.X
                                dpP1.Y = (CfHem.Y - HemAllowance)
                                Call DrawHemline(CfHem, dpP1)
                            Else

                                'cut the front as two or one piece
                                If udtSetting.CfDrop <> udtSetting.SsDrop Then 'open front
                                    dpP0.X = (CfHem.X + udtSetting.SeamAll)
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = (CfHem.X + udtSetting.SeamAll)
                                    dpP1.Y = (CfHem.Y - HemAllowance)
                                    Call DrawHemline(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = (CfHem.Y - HemAllowance)
                                    dpP1.X = (CfHem.X + udtSetting.SeamAll)
                                    dpP1.Y = (CfHem.Y - HemAllowance)
                                    Call DrawHemline(dpP0, dpP1)
                                Else 'cut on the fold
                                    If udtSetting.CfDrop = udtSetting.SsDrop Then 'open front
                                        dpP1.X = CfHem.X
                                        dpP1.Y = (CfHem.Y - HemAllowance)
                                        Call DrawHemline(CfHem, dpP1)
                                    Else
                                        dpP1.X = CfHem.X
                                        dpP1.Y = (CfHem.Y - HemAllowance)
                                        Call DrawHemline(CfHem, dpP1)
                                    End If

                                End If
                            End If

                        End If
                    End If
                End If

            ' Overlap closure: a full center line from the waist control point to CfHem, then a
            ' waist segment from X = 0 to X = FExtension. With an elastic waist (LWaist 3) that
            ' segment is drawn through DrawCF instead of AddLineBP.
            Case 2 'overlap

                'Generate a Center Front Line
                dpP0.X = 0.0#
                dpP0.Y = CfWaistPt.Y 'control point
                Call DrawCF(dpP0, CfHem)

                dpP0.X = 0.0#
                dpP0.Y = CfWaistPt.Y 'control point

                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y

                Select Case udtStyle.LWaist
                    Case 3 'elastic
                        Call DrawCF(dpP0, dpP1)
                    Case Else
                        Call AddLineBP(dpP0, dpP1)
                End Select

                ' If a hemline treatment is set and it is not Godets, the bottom line sits at the
                ' fixed Y = -SeamAll and is drawn with AddLineBP. Godets and no treatment place it
                ' at CfHem.Y - HemAllowance with DrawHemline. For example, FExtension 1.5, SeamAll
                ' 0.625, CfHem.Y -0.5 and HemAllowance 0.625 put the second case's corner at
                ' (2.125, -1.125).
                If udtSetting.SeamAll > 0.0# Then
                    'Hemline
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then 'HemStyle Exclude Godets
                        'Hemline
                        dpP0.X = (FExtension + udtSetting.SeamAll)
                        dpP0.Y = CfHem.Y
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = -udtSetting.SeamAll
                        Call DrawHemline(dpP0, dpP1) 'Left Hemline
                        dpP0.X = CfHem.X
                        dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = -udtSetting.SeamAll
                        Call AddLineBP(dpP0, dpP1) 'Bottom Hemline

                    Else ' generic HEM Style or Godet
                        'Left Bottom
                        dpP0.X = (FExtension + udtSetting.SeamAll)
                        dpP0.Y = CfHem.Y
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1) 'Left Hemline
                        dpP0.X = CfHem.X
                        dpP0.Y = (CfHem.Y - HemAllowance)
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1) 'Bottom Hemline
                    End If
                End If


            ' Closures 1, 8 and 13 draw the same center line and waist extension as the overlap
            ' case. They also close the extension with a hem line from CfHem to X = FExtension and
            ' a vertical edge at X = FExtension.
            Case 1, 8, 13

                'Generate a Center Front Line
                dpP0.X = 0.0#
                dpP0.Y = CfWaistPt.Y 'control point
                Call DrawCF(dpP0, CfHem)

                dpP0.X = 0.0#
                dpP0.Y = CfWaistPt.Y 'control point

                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y

                ' Gathered styles always draw the waist extension segment. Other styles skip it
                ' only when ULength is 3 and HemlineSweep is not 2.
                Select Case udtStyleText.LStyle
                    Case "Gathered" 'Facing

                        Select Case udtStyle.LWaist
                            Case 3 'elastic
                                Call DrawCF(dpP0, dpP1)
                            Case Else
                                Call AddLineBP(dpP0, dpP1)
                        End Select

                    Case Else ' Case "Side Seam"

                        ' Case Length Only with Side Seam only
                        Select Case udtStyle.ULength
                            Case 3 ' Raised at the Waist
                                If udtStyle.HemlineSweep = 2 Then
                                    Call AddLineBP(dpP0, dpP1) ' from the CB Waist to the CF Waist
                                End If
                            Case Else
                                Call AddLineBP(dpP0, dpP1) ' from the CB Waist to the CF Waist
                        End Select

                End Select

                'Hemline
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y
                Call DrawHemline(CfHem, dpP1)

                ' The vertical edge at X = FExtension runs from hem level up to waist level,
                ' completing the rectangle with the center line, waist segment and hem segment.
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call AddLineBP(dpP0, dpP1)

                ' The seam-allowance hem corner uses the same rule as the overlap case: a
                ' treatment other than Godets puts the bottom at Y = -SeamAll, otherwise it goes
                ' at CfHem.Y - HemAllowance.
                If udtSetting.SeamAll > 0.0# Then
                    'Hemline
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then 'HemStyle Exclude Godets
                        'Hemline
                        dpP0.X = (FExtension + udtSetting.SeamAll)
                        dpP0.Y = CfHem.Y
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = -udtSetting.SeamAll
                        Call DrawHemline(dpP0, dpP1) 'Left Hemline
                        dpP0.X = CfHem.X
                        dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = -udtSetting.SeamAll
                        Call AddLineBP(dpP0, dpP1) 'Bottom Hemline

                    Else ' generic HEM Style or Godet
                        'Left Bottom
                        dpP0.X = (FExtension + udtSetting.SeamAll)
                        dpP0.Y = CfHem.Y
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1) 'Left Hemline
                        dpP0.X = CfHem.X
                        dpP0.Y = (CfHem.Y - HemAllowance)
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1) 'Bottom Hemline
                    End If
                End If
            ' Closures 3, 9 and 10 draw the center line with AddLineBP and no fold label. When
            ' seams are on, they draw the L-shaped corner SeamAll to the right of CfHem whether or
            ' not a hemline treatment is set.
            Case 3, 9, 10
                'Generate a Center Front Line
                dpP0.X = 0.0#
                dpP0.Y = CfWaistPt.Y 'control point
                Call AddLineBP(dpP0, CfHem)

                If udtSetting.SeamAll > 0.0# Then
                    'Front Seam
                    If udtStyleText.HemlineTreatment = "None" Then
                        dpP0.X = (CfHem.X + udtSetting.SeamAll)
                        dpP0.Y = CfHem.Y
                        dpP1.X = (CfHem.X + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = (CfHem.Y - HemAllowance)
                        dpP1.X = (CfHem.X + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1)
                    Else 'hemlineTreatment

                        dpP0.X = (CfHem.X + udtSetting.SeamAll)
                        dpP0.Y = CfHem.Y
                        dpP1.X = (CfHem.X + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = (CfHem.Y - HemAllowance)
                        dpP1.X = (CfHem.X + udtSetting.SeamAll)
                        dpP1.Y = (CfHem.Y - HemAllowance)
                        Call DrawHemline(dpP0, dpP1)
                    End If
                End If
        End Select

        'Return to default layer and color
        gActiveCAD.SetLayer(-1, 108&)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub
    ''' <summary>
    ''' Back counterpart of PMVSkirtFrontSeams: draws the center-back line and hem allowance lines.
    ''' Its parameters are ByRef and shadow the module fields, so the caller's CbHem is moved to X =
    ''' -gdBodyWidth and lowered by CbExtension. HemAllowance follows the same rule as the front.
    ''' </summary>
    Friend Sub PMVSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)
        'Purpose:
        'Add Center Back Seam Allowance
        'add Side Seam Allowance

        BExtension = 0.0#

        'Back Seam
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

        'Hemline
        CbHem.X = -gdBodyWidth
        CbHem.Y = CbHem.Y - udtSetting.CbExtension

        Select Case giGarmentType
            Case 6
                'Jumper


                If udtStyleText.HemlineTreatment = "None" Then

                    If udtStyleText.LStyle = "Petticoat" Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If

                Else
                    HemAllowance = udtSetting.SeamAll
                End If
            Case Else
                HemAllowance = udtSetting.SeamAll
        End Select

        ' Closure 4 has its own branch. Values not listed in either Case, such as 6, 7, 11 or 12,
        ' draw no center back here.
        Select Case udtStyle.LClosure

            Case 0, 1, 2, 3, 5, 8, 9, 10, 13

                'Generate a Center Back Line
                If udtStyleText.LStyle = "Gored" Then
                    Call DrawCB(CbWaistPt, CbHem)
                Else
                    'cut the back as two or one piece

                    If udtSetting.CbDrop <> udtSetting.SsDrop Then 'open back
                        Call AddLineBP(CbWaistPt, CbHem)
                    Else 'cut on the fold
                        Call DrawCB(CbWaistPt, CbHem)
                    End If

                End If
                'seam
                If udtSetting.SeamAll > 0.0# Then
                    'side seam
                    If udtStyleText.LStyle = "Gored" Then
                        dpP1.X = CbHem.X
                        dpP1.Y = (CbWaistPt.Y + udtSetting.SeamAll)
                        Call DrawHemline(CbWaistPt, dpP1)
                    Else
                        'cut the back as two or one piece
                        If udtSetting.CbDrop = udtSetting.SsDrop Then 'open back
                            dpP1.X = CbHem.X
                            dpP1.Y = (CbWaistPt.Y + udtSetting.SeamAll)
                            Call DrawHemline(CbWaistPt, dpP1)
                        End If
                    End If

                    'Center Back
                    If udtStyleText.LStyle = "Gored" Then
                        ' For Gored backs, the vertical hem line from CbHem down by HemAllowance
                        ' is drawn whether or not a treatment is set. Both arms take the lower
                        ' end's X from CbWaistPt.
                        dpP1.X = CbWaistPt.X
                        dpP1.Y = (CbWaistPt.Y + udtSetting.SeamAll)
                        Call DrawHemline(CbWaistPt, dpP1)

                        'Hemline

                        If udtStyle.HemlineTreatment > 0 Then
                            'Hemline

                            dpP1.X = CbWaistPt.X
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            Call DrawHemline(CbHem, dpP1)
                        Else
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            Call DrawHemline(CbHem, dpP1)
                        End If
                    Else


                        If udtStyle.HemlineTreatment > 0 Then
                            'Hemline

                            dpP1.X = CbWaistPt.X
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            Call DrawHemline(CbHem, dpP1)
                        Else
                            'cut the front as two or one piece

                            If udtSetting.CbDrop <> udtSetting.SsDrop Then 'open front
                                ' Open back with no treatment: an L-shaped hem corner SeamAll to
                                ' the left of center back, mirroring the front corner, which sits
                                ' to the right. For example, CbWaistPt.X -20 and SeamAll 0.625 put
                                ' the vertical at X -20.625 and the bottom from -20.625 to -20.
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                dpP1.Y = (CbHem.Y - HemAllowance)
                                Call DrawHemline(dpP0, dpP1)
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                dpP0.Y = (CbHem.Y - HemAllowance)
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = (CbHem.Y - HemAllowance)
                                Call DrawHemline(dpP0, dpP1)
                            Else 'cut on the fold
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = (CbHem.Y - HemAllowance)
                                Call DrawHemline(CbHem, dpP1)
                            End If
                        End If

                    End If

                End If
            ' Closure 4: a Gored style with HemlineSweep 2 ends its center back at CfHem.Y instead
            ' of CbHem.Y. CfHem here is the module field, since this routine has no parameter of
            ' that name.
            Case 4
                'Gore

                Select Case udtStyleText.LStyle
                    Case "Gored"
                        If udtStyle.HemlineSweep = 2 Then
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CfHem.Y
                            Call AddLineBP(CbWaistPt, dpP1)
                        Else
                            Call AddLineBP(CbWaistPt, CbHem)
                        End If
                    Case Else
                        Call AddLineBP(CbWaistPt, CbHem)
                End Select

                If udtSetting.SeamAll > 0.0# Then

                    ' Garment type 1 gets no hem allowance lines here, as in the front routine.
                    If Not giGarmentType = 1 Then

                        If udtStyleText.HemlineTreatment = "None" Then
                            ' With no treatment, a Gored style draws the left hem corner only when
                            ' HemlineSweep is 2; other styles always draw it.
                            If udtStyleText.LStyle = "Gored" Then
                                If udtStyle.HemlineSweep = 2 Then
                                    dpP0.X = CbWaistPt.X 'Bottom Center Back
                                    dpP0.Y = (CbHem.Y - HemAllowance)
                                    dpP1.X = (CbWaistPt.X - udtSetting.SeamAll)
                                    dpP1.Y = (CbHem.Y - HemAllowance)
                                    Call DrawHemline(dpP0, dpP1)
                                    dpP0.X = (CbWaistPt.X - udtSetting.SeamAll)
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = (CbWaistPt.X - udtSetting.SeamAll)
                                    dpP1.Y = (CbHem.Y - HemAllowance)
                                    Call DrawHemline(dpP0, dpP1)
                                End If
                            Else
                                'Bottom Center Back
                                dpP0.X = CbWaistPt.X 'Bottom Center Back
                                dpP0.Y = (CbHem.Y - HemAllowance)
                                dpP1.X = (CbWaistPt.X - udtSetting.SeamAll)
                                dpP1.Y = (CbHem.Y - HemAllowance)
                                Call DrawHemline(dpP0, dpP1)
                                dpP0.X = (CbWaistPt.X - udtSetting.SeamAll)
                                dpP0.Y = CbHem.Y
                                dpP1.X = dpP0.X
                                dpP1.Y = (CbHem.Y - HemAllowance)
                                Call DrawHemline(dpP0, dpP1)
                            End If
                        Else 'with seams

                            'no cut on the fold
                            dpP0.X = (CbWaistPt.X - udtSetting.SeamAll)
                            ' With a hemline treatment only one line is drawn. Its top X comes
                            ' from CbWaistPt and its bottom X from CbHem, each offset by SeamAll,
                            ' so it is slanted whenever those two X values differ.
                            dpP0.Y = CbHem.Y
                            dpP1.X = (CbHem.X - udtSetting.SeamAll)
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            Call DrawHemline(dpP0, dpP1)

                        End If
                    End If
                End If
        End Select

        'Return to default layer and color
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub

    ''' <summary>
    ''' Draws the front of a straight skirt. It computes the waist and hip points, then the hem,
    ''' then draws the waist, the seam lines (which move CfHem), the waist-to-hip side curve, the
    ''' hem construction lines, the seam allowances and the label, and finally calls SeparatePieces.
    ''' Any exception is reported through GeneralError under this method's name.
    ''' </summary>
    Friend Sub PMVStraightSkirtFront()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: To calculate, draw and annotate the Front of a Straight Skirt

        Try

            'Front
            gActiveCAD.SetLayer(-1, 108&)
            gActiveCAD.SetColor(-1, colLFront)

            '********************************************
            '*** Calculate Waistline,
            '*** Hipline and Hemline
            '*** Dimensions
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                                        FWaist, BWaist)

            '*** Calculate Front Hemline Shaping
            Call PMVCalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' The mid-hip point sits 0.25 above the side-hip point at the same X and is the middle
            ' point of the waist-to-hip arc. For example, FSideHip (-9, 12) gives FMidHip (-9,
            ' 12.25).
            FMidHip.X = FSideHip.X
            FMidHip.Y = (FSideHip.Y + 0.25)

            '********************************************

            '********************************************
            '*** Draw Waistline
            '*** Construction Lines
            Select Case udtStyle.ULength
                ' Raised waist (ULength 3) draws a casing instead. Only the other path records
                ' gdFWaistLength, so with a raised waist that global keeps its earlier value.
                Case 3
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
                Case Else
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            ' Has to follow PMVCalcFrontSkirtHemline because it adjusts the CfHem that routine
            ' produced. It also sets HemAllowance and FExtension.
            Call PMVSkirtFrontSeams(CfWaistPt, CfHem)

            ' WaistFit 3 joins waist and hip with a straight line; any other value uses the arc
            ' through FMidHip.
            Select Case udtStyle.WaistFit
                Case 3
                    Call AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            Call FilledRectangleMarking(FSideHip)

            '*** Draw Front Hemline construction lines
            Call AddLineBP(FSideHip, FSideHem)
            ' CfHem has already been lowered by CfExtension inside PMVSkirtFrontSeams, while
            ' FSideHem was computed before that call. The bottom line therefore joins the moved
            ' center hem to the unmoved side hem.
            Call AddLineBP(CfHem, FSideHem)

            '*** Add Waistline and Barline Seam Allowances
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(108, colLFront, True)
            End If
            '********************************************

            '********************************************
            '*** Place Informational Text and
            '*** Separate the Pattern Pieces
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 2.0#
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            ' The separation point lies FinLength + 3 below the origin; for example, FinLength 24
            ' gives (0, -27).
            dpP0.X = 0.0#
            dpP0.Y = -(udtSetting.FinLength + 3)
            Call SeparatePieces(108, dpP0)
            '********************************************

        Catch ex As Exception

            ' GetCurrentMethod supplies this routine's name as the label passed to GeneralError.
            Dim Temp As String
            Temp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Temp, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back of the straight skirt on layer 112, mirroring the front. Unlike the front it has no
    ''' Try/Catch, so an exception propagates to its caller.
    ''' </summary>
    Friend Sub PMVStraightSkirtBack()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: To calculate, draw and annotate the Back of a Straight Skirt

        'Back
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

        '********************************************
        '*** Calculate Waistline,
        '*** Hipline and Hemline
        '*** Dimensions
        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                                    FWaist, BWaist)

        '*** Calculate Back Hemline Shaping
        Call PMVCalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = (BSideHip.Y + 0.25)
        '********************************************

        '********************************************
        '*** Draw Waistline
        '*** Construction Lines
        Select Case udtStyle.ULength
            Case 3
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, 112, colLBack)
            Case Else
                Call AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        ' Runs after PMVCalcBackSkirtHemline so it moves the computed CbHem to X = -gdBodyWidth
        ' and lowers it by CbExtension before the bottom line is drawn.
        Call PMVSkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.WaistFit
            Case 3
                Call AddLineBP(BSideWaist, BSideHip)
            Case Else
                Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        '*** Draw Back Hemline construction lines
        Call AddLineBP(BSideHip, BSideHem)
        Call FilledRectangleMarking(BSideHip)
        Call AddLineBP(CbHem, BSideHem)

        '*** Add Waistline and Barline Seam Allowances
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
        End If
        '********************************************

        '********************************************
        '*** Place Informational Text and
        '*** Separate the Pattern Pieces
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = (CbWaistPt.Y - 2.0#)
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        ' A zero gdBackXOffset is replaced with -4 and stored in the global, so later readers of
        ' it also see -4.
        If gdBackXOffset = 0.0# Then gdBackXOffset = -4.0#

        dpP0.X = gdBackXOffset
        dpP0.Y = -(udtSetting.FinLength + 3)
        Call SeparatePieces(112, dpP0)
        '********************************************

    End Sub

    ''' <summary>
    ''' Draws both front and back of a gathered skirt as rectangles whose width is the gathered
    ''' quarter waist. It does not call GetKnitSkirtDimensions; the waist points are set directly
    ''' from the settings.
    ''' </summary>
    Friend Sub PMVStraightGatheredSkirt()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: Draws and dimensions a Gathered Skirt
        'Draw the Front pattern piece

        'Front
        gActiveCAD.SetLayer(-1, 108&)
        gActiveCAD.SetColor(-1, colLFront)

        'Placing Control Pts
        Dim dGatherWidth As Double
        ' Gather width is SkirtGathers times a quarter of waist plus ease. For example, waist 28,
        ' ease 1 and SkirtGathers 2 give 2 × 29 / 4 = 14.5, so FSideWaist.X = -14.5.
        dGatherWidth = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4.0#
        CfWaistPt.X = 0.0#
        ' A raised waist (ULength 3) adds RaiseWaist to the finished length; for example, 24 + 2
        ' puts the waist at Y 26.
        If udtStyle.ULength = 3 Then
            CfWaistPt.Y = (udtSetting.FinLength + udtSetting.RaiseWaist)
        Else
            CfWaistPt.Y = udtSetting.FinLength
        End If
        FSideWaist.X = -dGatherWidth
        ' The side waist takes the waist height before the center is reshaped, so CfWaistDepth
        ' moves only the center end of the waist line.
        FSideWaist.Y = CfWaistPt.Y 'Reset

        '*** Calculate Center Waistline Shape ***
        Select Case udtStyle.FWaistStyle
            ' FWaistStyle 2 raises the center-front waist by CfWaistDepth and 3 lowers it; other
            ' values leave it level. For example, Y 24 with depth 1 becomes 25 or 23.
            Case 2
                CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth
            Case 3
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth
        End Select

        'Calculate and draw Front Hemline Shaping
        Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        'Draw Front Waistline Markings
        Call PMVSkirtFrontSeams(CfWaistPt, CfHem)

        ' Both waist lengths are set to the ungathered quarter waist, not the gathered width; for
        ' example, 29 / 4 = 7.25 each.
        gdFWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4.0#)
        gdBWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4.0#)
        Call AddLineBP(CfWaistPt, FSideWaist)

        ' Only X is forced to the gather width; Y stays as the hemline routine left it. The side
        ' seam is therefore vertical, since FSideWaist and FSideHem share X = -dGatherWidth.
        FSideHem.X = -dGatherWidth
        Call AddLineBP(FSideWaist, FSideHem)

        '*** Draw Front Hemline construction lines
        Call SkirtFrontHemShapes(CfHem, FSideHem)

        '*** Add Waistline and Barline Seam Allowances
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(108, colLFront, True)
        End If

        '*** Place Informational Text and
        '*** Separate the Pattern Pieces
        dpP0.X = -4
        dpP0.Y = (CfWaistPt.Y - 4.0#)
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 108)

        dpP0.X = 0.0#
        dpP0.Y = -(udtSetting.FinLength + 3)
        Call SeparatePieces(108, dpP0)

        'Back
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

        '*** Calculate Center Waistline Shape ***
        'Placing Control Pts
        CbWaistPt.X = -gdBodyWidth
        If udtStyle.ULength = 3 Then
            CbWaistPt.Y = (udtSetting.FinLength + udtSetting.RaiseWaist)
        Else
            CbWaistPt.Y = udtSetting.FinLength
        End If
        BSideWaist.X = -(gdBodyWidth - dGatherWidth) 'Control Points
        BSideWaist.Y = CbWaistPt.Y
        ' BWaistStyle raises (2) or lowers (3) the center-back waist by CbWaistDepth, the same way
        ' the front uses FWaistStyle.
        Select Case udtStyle.BWaistStyle
            Case 2
                CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth
            Case 3
                CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth
        End Select

        ' CbHem is preset to (CbWaistPt.X, 0) before the back hemline call.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0.0#

        '*** Calculate Back Hemline Shaping
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call PMVSkirtBackSeams(CbWaistPt, CbHem)

        ' BSideHem.X is forced to the side waist X so the back side seam is vertical, matching the
        ' front.
        BSideHem.X = BSideWaist.X 'Reset

        Call AddLineBP(CbWaistPt, BSideWaist)
        Call AddLineBP(BSideWaist, BSideHem)

        '*** Draw Back Hemline construction lines
        Call SkirtBackHemShapes(CbHem, BSideHem)

        '*** Add Waistline and Barline Seam Allowances
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
        End If

        '*** Place Informational Text and
        '*** Separate the Pattern Pieces
        dpP0.X = (CbWaistPt.X + 4.0#)
        dpP0.Y = (CbWaistPt.Y - 2.0#)
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        ' The separation offset scales with the gather width; for example, 14.5 × 1.5 gives X
        ' -21.75.
        dpP0.X = -(dGatherWidth * 1.5)
        dpP0.Y = -(udtSetting.FinLength + 3)
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one circle-skirt piece. The waist arc runs from (-FinWaist, FinLength) through (0,
    ''' FinLength - FinWaist) to (FinWaist, FinLength), a half circle of radius FinWaist about (0,
    ''' FinLength). Straight ends run out to radius FinWaist + FinLength, and the outer hem arc
    ''' passes through (0, -FinWaist), a half circle of that larger radius about the same center.
    ''' </summary>
    Friend Sub PMVCircleSkirt()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw a Circle Skirt

        'Draw the Front pattern piece
        gActiveCAD.SetLayer(-1, 108&)
        gActiveCAD.SetColor(-1, colLFront)

        'Need to check if front and back extensions are possible!
        Call GetExtensions(FExtension, BExtension)

        Dim WaistHipDiff As Double
        Dim FinWaist As Double
        Dim FinLength As Double

        ' ULength picks the waist radius. In the normal case WaistHipDiff is twice the summed
        ' straight waist lengths, and (WaistHipDiff / 2) / 2π × 2 equals WaistHipDiff / 2π. For
        ' example, lengths 7 and 7.5 give WaistHipDiff 29 and FinWaist ≈ 4.62.
        Select Case udtStyle.ULength
            Case 1 'normal
                WaistHipDiff = ((gdFStWaistLen + gdBStWaistLen) * 2.0#)
                FinWaist = (WaistHipDiff / 2.0#) / 6.28318530717958 * 2.0#
                FinLength = udtSetting.FinLength
            ' A raised waist divides twice the summed empire waist lengths by 2π and lengthens the
            ' piece by RaiseWaist. Other lengths use the straight waist lengths when WaistFit is
            ' 3, or else hip plus ease over 2π; for example, 38 + 2 gives ≈ 6.37.
            Case 3 'raised waist
                FinWaist = ((gdEmpireFWaistLength + gdEmpireBWaistLength) * 2.0#) / 6.28318530717958
                FinLength = (udtSetting.FinLength + udtSetting.RaiseWaist)
            Case Else
                Select Case udtStyle.WaistFit
                    Case 3
                        FinWaist = ((gdFStWaistLen + gdBStWaistLen) * 2.0#) / 6.28318530717958
                    Case Else
                        FinWaist = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958
                End Select
                FinLength = udtSetting.FinLength
        End Select

        dpP0.X = -FinWaist
        dpP0.Y = FinLength
        dpP1.X = 0.0#
        dpP1.Y = (FinLength - FinWaist)
        dpP2.X = FinWaist
        dpP2.Y = FinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' Closures 1 and 2 draw the right end with DrawCF and add a rectangle FExtension tall
        ' above it, from X FinWaist to FinWaist + FinLength. Other closures draw both ends as
        ' plain lines.
        Select Case udtStyle.LClosure
            Case 1, 2
                '*** Draw Center Front Fold Line
                dpP0.X = -FinWaist
                dpP0.Y = FinLength
                dpP1.X = -(FinWaist + FinLength)
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinWaist
                dpP0.Y = FinLength
                dpP1.X = FinWaist + FinLength
                dpP1.Y = FinLength
                Call DrawCF(dpP0, dpP1)

                dpP0.X = FinWaist
                dpP0.Y = FinLength + FExtension
                dpP1.X = FinLength + FinWaist
                dpP1.Y = FinLength + FExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinWaist
                dpP0.Y = FinLength
                dpP1.X = FinWaist
                dpP1.Y = (FinLength + FExtension)
                AddLineBP(dpP0, dpP1)

                dpP0.X = (FinLength + FinWaist)
                dpP0.Y = (FinLength + FExtension)
                dpP1.X = (FinLength + FinWaist)
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                '*** Draw Center Front Fold Line
                dpP0.X = -FinWaist
                dpP0.Y = FinLength
                dpP1.X = -(FinWaist + FinLength)
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinWaist
                dpP0.Y = FinLength
                dpP1.X = FinWaist + FinLength
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = -(FinWaist + FinLength)
        dpP0.Y = FinLength
        dpP1.X = 0.0#
        dpP1.Y = -FinWaist
        dpP2.X = (FinLength + FinWaist)
        dpP2.Y = FinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' The label is placed 5 right of center and 10 below the waist line's Y.
        dpP0.X = 5
        dpP0.Y = (FinLength - 10)
        gsPieceName = "Circle - Cut 2"
        Call DrawStyleText(dpP0, 108)

        '*** Draw the Seam Allowance ***
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(108, colLFront, True)
        End If

        '*** Separate pattern Pieces ***
        dpP0.X = 20
        dpP0.Y = -10
        Call SeparatePieces(108, dpP0)

    End Sub
    ''' <summary>
    ''' Draws one handkerchief-skirt piece. A quarter-circle waist of radius FinWaist is centered at
    ''' the origin, running from (0, -FinWaist) to (FinWaist, 0). It sits in the corner of a square
    ''' of side FinWaist + FinLength that spans from the origin to (FinWaist + FinLength, -(FinWaist
    ''' + FinLength)). The label says to cut two.
    ''' </summary>
    Friend Sub PMVHandkerchiefSkirt()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw a Handkerchief Skirt

        'Draw the Front pattern piece
        gActiveCAD.SetLayer(-1, 108&)
        gActiveCAD.SetColor(-1, colLFront)

        Dim WaistHipDiff As Double
        Dim FinWaist As Double
        Dim FinLength As Double

        ' In the normal case FinWaist = WaistHipDiff / 2π × 2 = WaistHipDiff / π, so the quarter
        ' arc is WaistHipDiff / 2 long. For example, 29 gives FinWaist ≈ 9.23 and an arc of 14.5.
        Select Case udtStyle.ULength
            Case 1
                WaistHipDiff = ((gdFStWaistLen + gdBStWaistLen) * 2.0#)
                FinWaist = (WaistHipDiff / 6.28318530717958) * 2.0#
                FinLength = udtSetting.FinLength
            Case 3
                FinWaist = ((gdFWaistLength + gdBWaistLength) * 2.0# / 6.28318530717958) * 2.0#
                FinLength = (udtSetting.FinLength + udtSetting.RaiseWaist)
            ' The fallback with WaistFit not 3 multiplies and divides by 2, leaving (LowWaist +
            ' WaistEase) / 2π.
            Case Else
                Select Case udtStyle.WaistFit
                    Case 3
                        FinWaist = ((gdFStWaistLen + gdBStWaistLen) * 2.0#) / 6.28318530717958
                    Case Else
                        FinWaist = (((udtSetting.LowWaist + udtSetting.WaistEase) / 6.28318530717958) * 2.0#) / 2.0#
                End Select
                FinLength = udtSetting.FinLength
        End Select

        Select Case udtStyle.LClosure
            ' Closures 1 and 2 draw the top edge along Y 0 with DrawCF and add a rectangle
            ' FExtension tall above it. Other closures draw a plain top edge.
            Case 1, 2
                '*** Draw Center Front Fold Line
                dpP0.X = FinWaist
                dpP0.Y = 0.0#
                dpP1.X = (FinWaist + FinLength)
                dpP1.Y = 0.0#

                Call DrawCF(dpP0, dpP1)

                dpP0.X = FinWaist
                dpP0.Y = FExtension
                dpP1.X = (FinWaist + FinLength)
                dpP1.Y = FExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinWaist
                dpP0.Y = FExtension
                dpP1.X = FinWaist
                dpP1.Y = 0.0#
                AddLineBP(dpP0, dpP1)

                dpP0.X = (FinWaist + FinLength)
                dpP0.Y = FExtension
                dpP1.X = (FinWaist + FinLength)
                dpP1.Y = 0.0#
                AddLineBP(dpP0, dpP1)
            Case Else
                '*** Draw Center Front Fold Line
                dpP0.X = FinWaist
                dpP0.Y = 0.0#
                dpP1.X = (FinWaist + FinLength)
                dpP1.Y = 0.0#
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = -FinWaist
        dpP2.X = FinWaist
        dpP2.Y = 0.0#

        ' P0 comes from LinePt at distance FinWaist and 45 degrees from the origin. It serves as
        ' the middle point of the waist arc from (0, -FinWaist) to (FinWaist, 0).
        LinePt(dpP0, dpP1, FinWaist, DEG2RAD(45.0#), P0)
        AddArcBP(dpP1, P0, dpP2)

        ' Only the Yoked style gets a marking, placed at half the measured arc length along the
        ' waist arc.
        Select Case udtStyleText.LStyle
            Case "Yoked"
                LegLength = LENGTHOFARC(dpP1, P0, dpP2)
                LocatePtArc(dpP1, P0, dpP2, LegLength / 2.0#, dpP0)
                Call FilledRectangleMarking(dpP0)
        End Select

        dpP0.X = 0.0#
        dpP0.Y = -FinWaist
        dpP1.X = 0.0#
        dpP1.Y = -(FinWaist + FinLength)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = -(FinWaist + FinLength)
        dpP1.X = (FinWaist + FinLength)
        dpP1.Y = -(FinWaist + FinLength)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (FinWaist + FinLength)
        dpP0.Y = -(FinWaist + FinLength)
        dpP1.X = (FinWaist + FinLength)
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        '*** Draw the Seam Allowance ***
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(108, colLFront, True)
        End If

        dpP0.X = FinWaist
        dpP0.Y = -FinWaist
        gsPieceName = "Handkerchief Skirt - Cut 2"
        Call DrawStyleText(dpP0, 108)

        '*** Separate pattern Pieces ***
        dpP0.X = 5
        dpP0.Y = 0
        Call SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the right front of a sarong, flips it, then calls SarongLeftSkirtFront and
    ''' SarongSkirtBack inside the same Try. An exception raised in either of those and not handled
    ''' there is therefore reported under this method's name.
    ''' </summary>
    Friend Sub PMVSarongSkirtFront()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw the front of a Sarong Skirt

        Try

            'Draw the Front pattern piece
            gActiveCAD.SetLayer(-1, 108&)
            gActiveCAD.SetColor(-1, colLFront)

            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

            ' The extension is the front waist less 2; for example, FWaist 7.25 gives an edge at X
            ' 5.25, on the opposite side of center front from the side seam.
            FExtension = FWaist - 2.0#
            gdFWaistLength = FWaist
            gdBWaistLength = BWaist

            '*** Draw Center Front Fold Line
            dpP1.X = 0.0#
            ' The center-front line ends at Y 5 rather than 0, matching the extension edge, which
            ' also stops at Y 5.
            dpP1.Y = 5.0#
            Call DrawCF(CfWaistPt, dpP1)

            AddLineBP(CfWaistPt, FSideWaist)

            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y
            AddLineBP(CfWaistPt, dpP1)

            dpP0.X = FExtension
            dpP0.Y = 5.0#
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            Call CircleMarking(FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = 0.0#
            AddLineBP(FSideHip, dpP1)
            Call FilledRectangleMarking(FSideHip)

            ' The bottom edge is slanted, from (FSideHip.X, 0) up to (FExtension, 5), because the
            ' extension stops 5 above the hem level.
            dpP0.X = FSideHip.X
            dpP0.Y = 0.0#
            dpP1.X = FExtension
            dpP1.Y = 5.0#
            AddLineBP(dpP0, dpP1)

            '********************************************
            '*** Place Informational Text and
            '*** Separate the Pattern Pieces
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Right Front"
            Call DrawStyleText(dpP0, 108)

            '*** Draw the Seam Allowance ***
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(108, colLFront, True)
            End If

            ' FlipSelected runs after the seams and label are added on layer 108 and before the
            ' other sarong pieces are drawn on their own layers.
            Call FlipSelected(108)

            Call SarongLeftSkirtFront()

            Call SarongSkirtBack()

        Catch ex As Exception

            Dim Temp As String
            Temp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Temp, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the sarong left front on layer 109 with a curved upper corner built from P0, P2 and
    ''' P1. It then draws on layer 113 a tie end that repeats those curves, and labels, adds seams
    ''' to and separates each layer.
    ''' </summary>
    Friend Sub PMVSarongLeftSkirtFront()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw the left front of a Sarong Skirt

        'Draw the Front pattern piece
        gActiveCAD.SetLayer(-1, 109&)
        gActiveCAD.SetColor(-1, colLSFront)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        FExtension = FWaist - 2.0#
        gdFWaistLength = FWaist
        gdBWaistLength = BWaist

        '*** Draw Center Front Fold Line
        dpP1.X = 0.0#
        dpP1.Y = 5.0#
        Call DrawCF(CfWaistPt, dpP1)


        AddLineBP(CfWaistPt, FSideWaist)

        'points for the circle
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 10.0#
        dpP1.Y = CfWaistPt.Y

        ' P0 comes from LinePt at 10 units and 20 degrees from (0, CfWaistPt.Y). The arc through
        ' (0.25, CfWaistPt.Y) joins the center-front waist to it.
        LinePt(dpP0, dpP1, 10.0#, DEG2RAD(20.0#), P0)

        dpP1.X = 0.25
        dpP1.Y = CfWaistPt.Y 'control point
        AddArcBP(dpP0, dpP1, P0)

        ' P2 comes from LinePt at 6 units and 30 degrees from P0. The arc through a control point
        ' 0.25 up and right of P0 joins P0 to P2.
        dpP0.X = P0.X + 6.0#
        dpP0.Y = P0.Y
        LinePt(P0, dpP0, 6.0#, DEG2RAD(30.0#), P2)

        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y + 0.25 'control point
        AddArcBP(P0, dpP1, P2)

        ' P1 comes from LinePt at 6 units and 45 degrees from (FExtension, CfWaistPt.Y - 3). Two
        ' arcs through P1 join the extension edge to P2, closing the shaped top.
        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3.0#
        dpP1.X = FExtension + 6.0#
        dpP1.Y = CfWaistPt.Y - 3.0#
        LinePt(dpP0, dpP1, 6.0#, DEG2RAD(45.0#), P1)

        dpP1.X = FExtension + 0.1
        dpP1.Y = CfWaistPt.Y - 2.75 'control point
        AddArcBP(dpP0, dpP1, P1)

        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y + 0.1 'control point
        AddArcBP(P1, dpP1, P2)

        ' The extension edge rises from Y 5 only to 3 below the waist, where the 45-degree curve
        ' begins.
        dpP0.X = FExtension
        dpP0.Y = 5.0#
        dpP1.X = FExtension
        dpP1.Y = CfWaistPt.Y - 3.0#
        AddLineBP(dpP0, dpP1)

        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)

        dpP1.X = FSideHip.X
        dpP1.Y = 0.0#
        AddLineBP(FSideHip, dpP1)
        Call FilledRectangleMarking(FSideHip)

        dpP0.X = FSideHip.X
        dpP0.Y = 0.0#
        dpP1.X = FExtension
        dpP1.Y = 5.0#
        AddLineBP(dpP0, dpP1)

        ' Switches to layer 113 for the tie end. P0, P2 and P1 are rebuilt with the same
        ' constructions, so the tie follows the same curves as the front.
        gActiveCAD.SetLayer(-1, 113&)
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 10.0#
        dpP1.Y = CfWaistPt.Y
        LinePt(dpP0, dpP1, 10.0#, DEG2RAD(20.0#), P0)

        dpP1.X = 0.25
        dpP1.Y = CfWaistPt.Y
        ' P3 and P4 are located by LocatePtArc at 6 and 5.75 on the arc through P0, (0.25,
        ' CfWaistPt.Y) and (0, CfWaistPt.Y). The tie's starting curve runs through P4 from P3 to
        ' P0.
        LocatePtArc(P0, dpP1, dpP0, 6.0#, P3)
        LocatePtArc(P0, dpP1, dpP0, 5.75, P4)
        AddArcBP(P3, P4, P0)
        Call CircleMarking(P3)

        dpP0.X = P0.X + 6.0#
        dpP0.Y = P0.Y
        LinePt(P0, dpP0, 6.0#, DEG2RAD(30.0#), P2)

        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y + 0.25 'control point
        AddArcBP(P0, dpP1, P2)

        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3.0#
        dpP1.X = FExtension + 6.0#
        dpP1.Y = CfWaistPt.Y - 3.0#
        LinePt(dpP0, dpP1, 6.0#, DEG2RAD(45.0#), P1)

        dpP1.X = FExtension + 0.1
        dpP1.Y = CfWaistPt.Y - 2.75 'control point
        AddArcBP(dpP0, dpP1, P1)

        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y + 0.1 'control point
        AddArcBP(P1, dpP1, P2)

        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3.0#
        ' The tie's lower edge is a straight line from P3 to (FExtension, CfWaistPt.Y - 3), where
        ' the 45-degree curve starts.
        AddLineBP(P3, dpP0)

        'Grain
        dpP0.X = P0.X
        dpP0.Y = (P0.Y - 0.5)
        dpP1.X = P0.X
        dpP1.Y = (P0.Y - 2.0)
        Call DrawGrainline(dpP0, dpP1)


        '********************************************
        '*** Place Informational Text and
        '*** Separate the Pattern Pieces
        dpP0.X = -4.0#
        dpP0.Y = (CfWaistPt.Y - 6.0#)
        gsPieceName = "Left Front"
        Call DrawText(dpP0, 109)

        dpP0.X = (P3.X + 1.0#)
        dpP0.Y = (P3.Y - 1.0#)
        gsPieceName = "Right Tie End"
        Call DrawText(dpP0, 113)

        '*** Draw the Seam Allowance ***
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(109, colLSFront, True)
        End If


        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(113, colLSBack, True)
        End If
        '********************************************

        '********************************************
        '*** Separate the Pattern Pieces
        dpP0.X = Math.Abs(((FSideHip.X))) + 12.0#
        dpP0.Y = (0.0)
        Call SeparatePieces(109, dpP0)

        dpP0.X = Math.Abs(FSideHip.X) + 16.0#
        dpP0.Y = (-5.0#)
        Call SeparatePieces(113, dpP0)
        '********************************************

    End Sub
    ''' <summary>
    ''' Draws the sarong back on layer 112. GetKnitSkirtDimensions is called again, so the shared
    ''' waist and hip fields are recomputed here.
    ''' </summary>
    Friend Sub PMVSarongSkirtBack()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw the back of a Sarong Skirt

        'Draw the Back pattern piece
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        ' Draw Center Back
        dpP0.X = CbWaistPt.X
        ' The center-back line runs from SeamAll above the waist to SeamAll below Y 0, spanning
        ' both seam allowances.
        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
        dpP1.X = CbWaistPt.X
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCB(dpP0, dpP1)

        AddLineBP(CbWaistPt, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = (BSideHip.Y + 0.25)
        AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = 0.0#
        AddLineBP(BSideHip, dpP1)
        Call FilledRectangleMarking(BSideHip)

        ' The back's bottom edge is horizontal at Y 0, from the side hip X to the center back.
        dpP0.X = BSideHip.X
        dpP0.Y = 0.0#
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = (CbWaistPt.Y - 4.0#)
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        '*** Draw the Seam Allowance ***
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
        End If

        dpP0.X = -5
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a slash-waist skirt as one rectangle, 2 × FinLength tall and 2 × FinLength + FHip +
    ''' BHip wide. Markings are drawn between two leg points, then between a rotated pair of them.
    ''' </summary>
    Friend Sub SlashWaistSkirt()
        'Purpose: Draw a Slash Waist Skirt
        'Draw the Front pattern piece
        gActiveCAD.SetLayer(-1, 108&)
        gActiveCAD.SetColor(-1, colLFront)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        ' FHip is the distance of the front side hip from X 0, and BHip the distance of the back
        ' side hip from X -gdBodyWidth. For example, gdBodyWidth 40 and BSideHip.X -30 give BHip
        ' 10.
        FHip = Math.Abs(FSideHip.X)
        BHip = gdBodyWidth - Math.Abs(BSideHip.X)

        Dim FCorner As Point2d
        Dim FTop As Point2d
        Dim BCorner As Point2d
        Dim BTop As Point2d
        Dim FLegPoint As Point2d
        Dim BLegPoint As Point2d

        FCorner.X = 0.0#
        FCorner.Y = 0.0

        FTop.X = 0.0#
        FTop.Y = (udtSetting.FinLength * 2)

        ' For example, FinLength 24, FHip 9 and BHip 10 give BCorner (67, 0) and BTop (67, 48).
        BCorner.X = ((udtSetting.FinLength * 2) + (FHip + BHip))
        BCorner.Y = 0.0#

        BTop.X = ((udtSetting.FinLength * 2) + (FHip + BHip))
        BTop.Y = (udtSetting.FinLength * 2)

        ' locate Front and Back Leg Endpoint for construction lines
        FLegPoint.X = udtSetting.FinLength
        FLegPoint.Y = udtSetting.FinLength

        BLegPoint.X = (udtSetting.FinLength + (FHip + BHip))
        BLegPoint.Y = udtSetting.FinLength

        AddLineBP(FCorner, FTop)
        AddLineBP(FTop, BTop)
        AddLineBP(BTop, BCorner)
        AddLineBP(BCorner, FCorner)

        Call DrawMarkings(FLegPoint, BLegPoint)

        ' LegLength is 19 in that example. FCorner is reused as the midpoint (33.5, 24) after the
        ' rectangle is already drawn. Each leg point is then replaced by LinePt at 9.5 and 45
        ' degrees from that midpoint, and DrawMarkings runs again on the new pair.
        LegLength = LINELENGTH(FLegPoint, BLegPoint)
        LocateMid(FLegPoint, BLegPoint, FCorner)
        LinePt(FCorner, FLegPoint, LegLength / 2.0#, DEG2RAD(45), FLegPoint)
        LinePt(FCorner, BLegPoint, LegLength / 2.0#, DEG2RAD(45), BLegPoint)

        Call DrawMarkings(FLegPoint, BLegPoint)

        'Add Seam Allowances
        If udtSetting.SeamAll > 0.0# Then
            ' Passes False as the third argument to AddSeams where the other routines pass True.
            Call AddSeams(108, colLFront, False)
        End If

        dpP0.X = udtSetting.FinLength
        dpP0.Y = (udtSetting.FinLength / 2)
        gsPieceName = "Slash Waist Skirt"
        Call DrawStyleText(dpP0, 108)

        'Separate Pieces
        dpP0.X = 5
        dpP0.Y = -(udtSetting.FinLength + 3)
        Call SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Front of a stretch-yoke skirt. The waist is dropped by LYokeDepth so the piece starts at the
    ''' yoke line. No SeparatePieces call follows the label.
    ''' </summary>
    Friend Sub StretchYokeSkirtFront()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw the Front Patter piece of a Stretch Yoke Skirt

        Try

            'Draw the Front pattern piece
            gActiveCAD.SetLayer(-1, 108&)
            gActiveCAD.SetColor(-1, colLFront)

            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

            '*** Calculate Front Hemline Shaping
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' gdFWaistLength records the full waist line before the yoke depth moves the waist
            ' points.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            'Add Yoke Depth to waistline
            FSideWaist.X = FSideHip.X
            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth

            CfWaistPt.Y = FSideWaist.Y

            ' Runs after the waist is lowered, so the center-front segment above the waist starts
            ' from the yoke line.
            Call PMVSkirtFrontSeams(CfWaistPt, CfHem)

            'Draw Yoke Construction Line and Front Hemline Construction Lines
            AddLineBP(CfWaistPt, FSideWaist)

            AddLineBP(FSideWaist, FSideHip)

            'Draw Hemline construction lines
            AddLineBP(FSideHip, FSideHem)

            SkirtFrontHemShapes(CfHem, FSideHem)

            '*** Add Waistline and Barline Seam Allowances
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(108, colLFront, True)
            End If

            dpP0.X = -6
            dpP0.Y = (CfWaistPt.Y - 4.0#)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            '*** End of Drating the Front ***

        Catch ex As Exception

            Dim Temp As String
            Temp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Temp, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Back of the stretch-yoke skirt, with the same yoke drop as the front but on layer 112 and
    ''' with a SeparatePieces call at the end.
    ''' </summary>
    Friend Sub StretchYokeSkirtBack()
        'Purpose: draw the Back Pattern piece of a Stretch Yoke Skirt
        'This code has not been completely reprogrammed

        'Draw the Back pattern piece
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        '*** Calculate Back Hemline Shaping
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' gdBWaistLength is taken before the yoke drop moves BSideWaist and CbWaistPt.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        'Add Yoke Depth to waistline
        BSideWaist.X = BSideHip.X
        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth

        CbWaistPt.Y = BSideWaist.Y


        Call PMVSkirtBackSeams(CbWaistPt, CbHem)

        'Draw Yoke Construction Line and Back Hemline Construction Lines
        AddLineBP(CbWaistPt, BSideWaist)

        AddLineBP(BSideWaist, BSideHip)

        'Draw Hemline construction lines
        AddLineBP(BSideHip, BSideHem)

        '*** Draw Back Hemline construction lines
        SkirtBackHemShapes(CbHem, BSideHem)

        '*** Add Waistline and Barline Seam Allowances
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = (CbWaistPt.Y - 4.0#)
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        '*** End of Drating the Back ***
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)


    End Sub

    ''' <summary>
    ''' Front of a flared skirt. The side seam is rotated at the side waist by the hem flare and
    ''' then sized to the finished length less the side drop. A curved hem joins the side hem to the
    ''' center hem, and its length is stored in gdFHemline.
    ''' </summary>
    Friend Sub PMVFlaredSkirtFront()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw the Front piece of a Flared Skirt

        Try

            'Draw the Front pattern piece
            gActiveCAD.SetLayer(-1, 108&)
            gActiveCAD.SetColor(-1, colLFront)

            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

            'Calc hemline control points
            CfHem.X = 0.0#
            CfHem.Y = 0.0#
            Call PMVSkirtFrontSeams(CfWaistPt, CfHem)

            Dim CfHemlength As Double
            CfHemlength = LINELENGTH(CfWaistPt, CfHem)


            ' FSideHem starts directly below the side hip at the hem level, before the flare is
            ' applied.
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y

            'Find Hip Depth
            DartPt1.Y = (FSideWaist.Y - udtSetting.HipDepth)

            ' A vertical reference from (-DartPtHorz, CfWaistPt.Y) down to hem level is passed
            ' with HemFlare to INCHtoRAD to get dAngle.
            dpP0.X = -udtSetting.DartPtHorz
            dpP0.Y = CfWaistPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y

            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

            ' LegLength is the distance from the side waist to the unflared side hem. LinePt
            ' writes the rotated point back into FSideHem using -dAngle. Locate is then given
            ' FinLength - SsDrop along FSideWaist→FSideHem; for example, 24 - 0.5 = 23.5.
            LegLength = LINELENGTH(FSideHem, FSideWaist) 'Radius
            LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem) ' Flare

            Call Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)

            'draw the construction lines
            AddLineBP(FSideWaist, FSideHem)

            ' The hip marking is placed HipDepth along the flared side seam from the waist.
            Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
            Call FilledRectangleMarking(dpP0)

            ' LWaist 3 or 10 draws a casing. Only other values record gdFWaistLength.
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
                Case Else
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            'Draw Grainline
            dpP0.X = FSideHip.X / 2.0#
            dpP0.Y = (CfWaistPt.Y - 2.0#)
            dpP1.X = FSideHip.X / 2.0#
            dpP1.Y = 2.0#
            Call DrawGrainline(dpP0, dpP1)

            'Draw the Hemline
            'Add some Hem Flare
            dpP1.X = (CfHem.X - 0.25)
            dpP1.Y = CfHem.Y 'control point

            AddArcBP(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            '*** Draw the Seam Allowance ***
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = (CfWaistPt.Y - 4.0#)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            dpP0.X = 0.0#
            dpP0.Y = -(udtSetting.FinLength + 3)
            Call SeparatePieces(108, dpP0)

            '*** End of Drating the Front ***
        Catch ex As Exception

            Dim Temp As String
            Temp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Temp, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Back of the flared skirt, built like the front on layer 112. It has no Try/Catch and rotates
    ''' the side seam by +dAngle.
    ''' </summary>
    Friend Sub PMVFlaredSkirtBack()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: draw the Back piece of a Flared Skirt

        'Draw the Back pattern piece
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        'Calc hemline control points
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0.0#
        Call PMVSkirtBackSeams(CbWaistPt, CbHem)

        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        'Find Hip Depth
        DartPt1.Y = (BSideWaist.Y - udtSetting.HipDepth)

        ' The flare reference line sits 3 in from center back, at X -(gdBodyWidth - 3).
        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = CbWaistPt.Y
        dpP1.X = dpP0.X
        dpP1.Y = BSideHem.Y

        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        Dim BSideW As Point2d

        BSideW.X = BSideWaist.X
        BSideW.Y = BSideWaist.Y

        LegLength = LINELENGTH(BSideHem, BSideWaist)
        ' The positive angle rotates the back side seam the opposite way from the front's -dAngle.
        LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem) ' Flare

        Call Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)

        'draw the construction lines
        AddLineBP(BSideWaist, BSideHem)

        Call Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        Call FilledRectangleMarking(dpP0)

        '*** Waistline Construction Line ***

        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, 112, colLBack)
            Case Else
                Call AddLineBP(CbWaistPt, BSideWaist) 'control point
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'Draw grainline
        dpP0.X = (CbWaistPt.X + 3.0#)
        dpP0.Y = (CbWaistPt.Y - 2.0#)
        dpP1.X = (CbWaistPt.X + 3.0#)
        dpP1.Y = 2.0#
        Call DrawGrainline(dpP0, dpP1)

        'Draw the Hemline
        'Add some Hem Flare
        dpP1.X = (CbWaistPt.X + 0.25)
        dpP1.Y = 0.0#

        AddArcBP(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        '*** Draw the Seam Allowance ***
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
        End If

        '********************************************
        '*** Place Informational Text and
        '*** Separate the Pattern Pieces
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = (CbWaistPt.Y - 4.0#)
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        ' The back offset is gdBackXOffset less 15; for example, -4 gives X -19.
        dpP0.X = (gdBackXOffset - 15.0#)
        dpP0.Y = -(udtSetting.FinLength + 3)
        Call SeparatePieces(112, dpP0)
        '********************************************

        '*** End of Drating the Back ***

    End Sub

    ''' <summary>
    ''' Draws the front of a tankini midriff piece, RaiseWaist tall. At the top is a waist line of
    ''' length gdEmpireFWaistLength, and lines run from the side waist and from the origin to
    ''' SidePt, the point from GetFrontSideWaist.
    ''' </summary>
    Friend Sub TankiniMidriffSkirtFront()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: Draws the Front of a Tankini Midriff Skirt

        'Draw the Front pattern piece
        gActiveCAD.SetLayer(-1, 108&)
        gActiveCAD.SetColor(-1, colLFront)

        'Need to check if front and back extensions are possible!
        Call GetExtensions(FExtension, BExtension)

        Dim FinLength As Double
        Dim FinWaist As Double
        Dim WaistPt As Point2d

        Dim FrontChest As Double
        Dim FrontWaist As Double
        Dim BackChest As Double
        ' GetChest, GetWaist and GetHip supply the values passed to GetFrontSideWaist. GetWaist is
        ' also given the shared BWaist field.
        GetChest(FrontChest, BackChest)
        GetWaist(FrontWaist, BWaist)
        Dim BackHip As Double
        Dim FrontHip As Double
        GetHip(FrontHip, BackHip)
        Dim SidePt As Point2d
        GetFrontSideWaist(FrontChest, FrontWaist, FrontHip, SidePt)

        FinLength = udtSetting.RaiseWaist
        FinWaist = gdEmpireFWaistLength
        WaistPt.X = 0.0#
        WaistPt.Y = FinLength

        ' The center-front line runs from SeamAll below Y 0 to SeamAll above the waist, covering
        ' both seam allowances.
        dpP0.X = 0.0#
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0.0#
        dpP1.Y = (WaistPt.Y + udtSetting.SeamAll)

        Call DrawCF(dpP0, dpP1)

        '*** Midriff Waistline Construction Line ***
        dpP1.X = -FinWaist
        dpP1.Y = FinLength
        AddLineBP(WaistPt, dpP1)

        '*** Side Seam Construction Line ***
        dpP0.X = -FinWaist
        dpP0.Y = FinLength

        AddLineBP(dpP0, SidePt)

        '*** Bottom Seam Construction Line ***
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        ' The bottom seam runs from the origin to SidePt, and the side seam from the side waist to
        ' that same point, so the piece is closed at SidePt.
        AddLineBP(dpP0, SidePt)

        gsPieceName = "Tankini Skirt Front"

        dpP0.X = -(FinWaist / 2.0#)
        dpP0.Y = (FinLength / 2.0#)
        Call DrawText(dpP0, 108)

        '*** Draw the Seam Allowance ***
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(108, colLFront, True)
        End If

        '********************************************
        '*** Separate the Pattern Pieces
        dpP0.Y = -(FinLength)
        dpP0.X = 0.0#
        Call SeparatePieces(108, dpP0)
        '********************************************

    End Sub
    ''' <summary>
    ''' Back of the tankini midriff piece at X -gdBodyWidth. GetWaist and GetHip are given the
    ''' shared FWaist and FHip fields here.
    ''' </summary>
    Friend Sub TankiniMidriffSkirtBack()
        'Completely reprogrammed to remove all offsets and to simplify the code
        'Purpose: Draw a Back of a Tankini Midriff Skirt

        'Draw the Back pattern piece
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)

        'Need to check if front and back extensions are possible!
        Call GetExtensions(FExtension, BExtension)

        Dim FinLength As Double
        Dim FinWaist As Double
        Dim FrontChest As Double
        Dim BackChest As Double
        GetChest(FrontChest, BackChest)
        Dim BackWaist As Double
        GetWaist(FWaist, BackWaist)
        Dim BackHip As Double
        GetHip(FHip, BackHip)
        Dim SidePt As Point2d
        GetBackSideWaist(BackChest, BackWaist, BackHip, SidePt)

        FinLength = udtSetting.RaiseWaist
        FinWaist = gdEmpireBWaistLength

        ' The center-back line spans both seam allowances, as the front's center line does.
        dpP0.X = -gdBodyWidth
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = (-gdBodyWidth)
        dpP1.Y = (FinLength + udtSetting.SeamAll)

        Call DrawCB(dpP0, dpP1)

        '*** Midriff Waistline Construction Line ***
        dpP0.X = -(gdBodyWidth)
        dpP0.Y = FinLength
        ' The waist line ends at -(gdBodyWidth - FinWaist); for example, gdBodyWidth 40 and
        ' FinWaist 7 give X -33.
        dpP1.X = -(gdBodyWidth - FinWaist)
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        '*** Side Seam Construction Line ***
        dpP0.X = -(gdBodyWidth - FinWaist)
        dpP0.Y = FinLength
        AddLineBP(dpP0, SidePt)

        '*** Bottom Seam Construction Line ***
        dpP0.X = -(gdBodyWidth)
        dpP0.Y = 0.0#
        AddLineBP(dpP0, SidePt)

        gsPieceName = "Tankini Skirt Back"

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = (FinLength / 2.0#)
        Call DrawText(dpP0, 112)

        '*** Draw the Seam Allowance ***
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
        End If

        '********************************************
        '*** Separate the Pattern Pieces

        dpP0.X = -5.0#
        dpP0.Y = -(FinLength)
        Call SeparatePieces(112, dpP0)
        '********************************************

    End Sub

End Module
