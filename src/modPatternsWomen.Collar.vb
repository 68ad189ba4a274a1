' Draws the collar and related neckline pieces for the current women's style onto the collar
' drawing surface. DrawCollar picks the target surface from the form flag, dispatches on
' udtStyle.CollarStyle to one or more piece routines, then adds a neckline facing for any non-zero
' collar style unless the front neckline is 11 or 12. It shares module state throughout: udtStyle
' supplies every choice, and gActiveCAD points at the collar surface while pieces are drawn and is
' set back to CAD1 at the end. The body-side values are reset before drawing, and giComponentFlag
' is set to 1 afterwards.
Imports System.Math
Imports CADEngineCameo.NET
Imports PLUSManaged.ICollar


Partial Module modPatternsWomen

#Region "Collars"
    Friend Sub DrawCollar()
        ' Both side values are set to 0 on every call, so each piece routine starts from the same
        ' values no matter what was drawn before.
        giFBodySide = 0 : giBBodySide = 0
        'this prevents collar piece from being drawn twice
        'and is contingent on management form being loaded first
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            ' In print, full-screen and save modes CADCollar is replaced by CAD1, so the pieces
            ' are drawn onto the main surface and nothing is cleared first.
            CADCollar = CAD1 ' makes ActiveCAD the visible one
            gActiveCAD = CADCollar
        Else
            gActiveCAD = CADCollar
            ' Clearing before drawing keeps a repeated call from layering a second copy of the
            ' pieces on the collar surface.
            CADCollar.ClearDrawing()
        End If
        ' Codes are matched by value, not by order, so 24, 37 and 31 appear out of sequence. Code
        ' 40 and any unmatched code, such as 39 or 42, draw nothing here but still reach the
        ' facing step below.
        Select Case udtStyle.CollarStyle
            Case 1
                Call ConvertibleCollar()
                ' Convertible, shirt and wing collars add a stand only when CollarBand is set,
                ' while the dress shirt collar (3) always gets one.
                If udtStyle.CollarBand Then Call CollarStand()
            Case 2
                Call ShirtCollar()
                If udtStyle.CollarBand Then Call CollarStand()
            Case 3
                Call DressShirtCollar()
                CollarStand()
            Case 4
                Call MandarinCollar()
            Case 5
                Call CollarStand()
            Case 6
                Call NehruCollar()
            Case 7
                Call WingCollar()
                If udtStyle.CollarBand Then Call CollarStand()
            Case 8
                Call KnitBand()
            Case 9
                Call TurtleNeckCollar()
            Case 24
                ' Code 24 draws the same piece as code 9.
                Call TurtleNeckCollar()
            Case 37
                Call SportCollar()
            Case 10
                Call TieCollar()
            Case 11
                Call TabCollar()
                ' The tab collar draws its tabs and then a shirt collar, with no stand whatever
                ' CollarBand holds.
                ShirtCollar()
            Case 12
                Call RuffleCollar()
            Case 13
                Call FlatCollar()
            Case 14
                Call PeterPanCollar()
            Case 15
                Call SquareCollar()
            Case 16
                Call FittedHood()
            Case 17
                Call DrapedHood()
            Case 18
                Call VNeckCollar()
            Case 19
                Call SailorCollar()
            Case 20
                Call SailorInsetCollar()
            Case 21
                Call ItalianCollar()
            Case 22
                Call FlounceCollar()
            Case 23
                Call BellCollar()
            Case 25
                Call SquareNeckCollar()
            Case 30
                Call DartedCollar()
            Case 32
                Call WrappedTieCollar()
            Case 33
                Call TriangleDrapeCollar()
            Case 31
                Call InsetCowlCollar()
            Case 34
                Call MockFlatCollar()
            Case 29
                Call RibbingCollar()
            Case 35
                Call GatheredCollar()
            Case 36
                Call StandFallCollar()
            Case 41
                Call CrossOverCollar()
            Case 40  '1308
                ' no collars
            Case 43  '2910-W
                Call VeeRibbingCollar()
            Case 38   '2910-W
                Call BindingCollar()
            Case 26
                ' Codes 26 to 28 draw lining or facing pieces rather than a separate collar. A
                ' matching style name is checked first, and only then Lining: 1 selects a facing,
                ' and 2 selects a lining front by FDarts (0 no darts, 1 to 7 darted, 8 to 10, 12
                ' and 13 shoulder princess, 11 gathers). Any other FDarts value draws no lining
                ' front.
                Select Case udtStyle.StyleName
                    Case "T1104-C"
                        Call ChildrenClassicVestLiningFront()
                        Call NotchedUpperCollar(0)
                    Case Else
                        Select Case udtStyle.Lining
                            Case 1
                                Call LapelNecklineFacing()
                            Case 2
                                Select Case udtStyle.FDarts
                                    Case 0
                                        Call JacketLiningNoDartsFront()
                                    Case 1, 2, 3, 4, 5, 6, 7
                                        Call JacketLiningFront()
                                    Case 8, 9, 10, 12, 13
                                        Call JacketLiningShoulderPrincessFront()
                                    Case 11
                                        Call JacketLiningGathersFront()
                                End Select
                                ' Within code 26, only Lining 2 adds the notched upper collar
                                ' after the lining front, while Lining 1 draws the lapel facing
                                ' alone.
                                Call NotchedUpperCollar(0)
                        End Select
                End Select
            Case 27
                Select Case udtStyle.StyleName
                    Case "T1104-C"
                        Call ChildrenClassicVestLiningFront()
                    Case Else
                        Select Case udtStyle.Lining
                            Case 1
                                Select Case udtStyle.ShawlType
                                    Case 1
                                        Call ShawlFacing()
                                    Case 2
                                        ' Within shawl type 2 the style name picks the shape:
                                        ' "J1105-W" gets the shaped wing facing, and every other
                                        ' style gets the plain wing facing.
                                        Select Case udtStyle.StyleName
                                            Case "J1105-W"
                                                Call ShapedWingShawlFacing()
                                            Case Else
                                                Call WingShawlFacing()
                                        End Select
                                    Case 3
                                        Call NotchedShawlFacing()
                                    Case 4
                                        Call ScallopedShawlFacing()
                                End Select
                            Case 2
                                Select Case udtStyle.FDarts
                                    Case 0
                                        Call JacketLiningNoDartsFront()
                                    Case 1, 2, 3, 4, 5, 6, 7
                                        Call JacketLiningFront()
                                    Case 8, 9, 10, 12, 13
                                        Call JacketLiningShoulderPrincessFront()
                                    Case 11
                                        Call JacketLiningGathersFront()
                                End Select
                        End Select
                End Select
            Case 28
                Select Case udtStyle.StyleName
                    Case "T1104-C"
                        Call ChildrenClassicVestLiningFront()
                    Case "Classic Vest"
                        Call ClassicVestLiningFront()
                    Case "Halter"
                        Call HalterSheathFacingFront()
                    Case Else
                        Select Case udtStyle.Lining
                            Case 1
                                Call RevereNecklineFacing()
                            Case 2
                                Select Case udtStyle.FDarts
                                    Case 0
                                        Call JacketLiningNoDartsFront()
                                    Case 1, 2, 3, 4, 5, 6, 7
                                        Call JacketLiningFront()
                                    Case 8, 9, 10, 12, 13
                                        Call JacketLiningShoulderPrincessFront()
                                    Case 11
                                        Call JacketLiningGathersFront()
                                End Select
                        End Select
                End Select
            Case 0
                ' With no collar, the front neckline picks the facing. 14 draws a band facing, 8
                ' draws back facings, and 20 or 21 draw back facings unless BNeckline is 8 or 9.
                ' Every other value calls DrawFacing unless it is 11 or 12.
                Select Case udtStyle.FNeckline
                    Case 14
                        Call BandNeckFacing()
                    Case 8  '#3138 - conform neckline for the tie neckline style
                        Call BackNecklineFacings()
                    Case 20, 21
                        If udtStyle.BNeckline <> 8 And udtStyle.BNeckline <> 9 Then BackNecklineFacings()
                    Case Else
                        If udtStyle.FNeckline <> 11 And udtStyle.FNeckline <> 12 Then Call DrawFacing()
                End Select
        End Select
        ' Code 0 is excluded because its facing was chosen above. For example, style 26 with
        ' Lining 1 and FNeckline 3 draws the lapel neckline facing in the Select and then
        ' DrawFacing here.
        If udtStyle.CollarStyle > 0 Then
            If udtStyle.FNeckline <> 11 And udtStyle.FNeckline <> 12 Then DrawFacing()
        End If
        ' All three surfaces are zoomed to fit their contents, and gActiveCAD is then pointed back
        ' at CAD1 so that later drawing goes to the main surface.
        CAD1.ZoomAllTool()
        CADSleeve.ZoomAllTool()
        CADCollar.ZoomAllTool()
        gActiveCAD = CAD1
        ' This flag is set to 1 on every path, including code 40 and codes with no matching case.
        giComponentFlag = 1
    End Sub
#End Region

End Module
