' Builds the front and back body pieces of dolman-sleeve garments, with the sleeve cut in one with
' the bodice, in four variants: plain, shoulder-gored, yoked, and yoked with a princess seam. Each
' routine reads measurements and settings and derives the key points: neck, shoulder, wrist, arm
' depth and side waist. It then draws lines, arcs and markings for each piece on numbered CAD
' layers, labels the pieces, adds seams, and moves the pieces apart with SeparatePieces. The
' routines share the module-level points and several globals. Every front routine sets gdFShLth,
' and every back routine reads it as the shoulder length. The yoked backs also read FArmDepth and
' FSideWaist left by a front routine, so a front must run before its matching back.
Option Explicit On

Imports cyneRia.modLayerConstants
Imports cyneRia.modStructures
Imports cyneRia.modGlobals
Imports cyneRia.modCalc
Imports cyneRia.modErrorCodes
Imports cyneRia.modText
Imports cyneRia.modMarkings
Imports cyneRia.modStyleCalculations
Imports cyneRia.modFunctionCalls
Imports cyneRia.modDrawTorso
Imports cyneRia.modDrawShoulderlines
Imports cyneRia.modDartCalculations
Imports cyneRia.modNecklines
Imports cyneRia.modNecklineCalculations
Imports cyneRia.modNecklineShapesFront
Imports cyneRia.modNecklineClosuresFront
Imports cyneRia.modNecklineShapesBack
Imports cyneRia.modNecklineClosuresBack
Imports cyneRia.modSheathDolmanStyles
Imports cyneRia.modSheathKimonoStyles
Imports cyneRia.modSheathWaistDarts
Imports cyneRia.modWaistDarts
Imports cyneRia.modWaistlines
Module modMenDolman

    ''' <summary>
    ''' Module-level working points and sizes reused by every routine. They keep their values
    ''' between calls, which is how the yoked back routines see FArmDepth and FSideWaist as last set
    ''' by a front routine.
    ''' </summary>
    Private MidSidePt, BUDartPoint, BArmDepth, BSideHem As Point2d
    Private FExtension As Double
    Dim BExtension As Double

    Private FArmDepth, FSideHem As Point2d, ArmscyeTop As Point2d
    Dim ShoulderLeft As Point2d, ShoulderRight As Point2d
    Dim NeckPt As Point2d, ShoulderPt As Point2d, BSideWaist As Point2d
    Dim WaistLeftDart As Point2d, WaistRightDart As Point2d
    Dim TopWristPt As Point2d, BottomWristPt As Point2d
    Dim BHip As Double
    Private BWDart As Double

    Private BChest As Double, HemAllowance As Double, FrontFinLength As Double, BackFinLength As Double
    Dim dpP0 As Point2d, dpP1 As Point2d
    Private MidShlth As Point2d, FChest As Double, FWDart As Double, Depth As Double, FHip As Double, FWaist As Double, BWaist As Double, FSideWaist As Point2d, P0 As Point2d, P1 As Point2d, P2 As Point2d, LegLength As Double, FUDartPoint As Point2d
    ''' <summary>
    ''' Draws the plain dolman front on layer 100. The sleeve top runs straight from the neck point
    ''' through the shoulder to the wrist, and the underarm curve joins the wrist to the side seam.
    ''' Any error is reported through GeneralError, so a failure stops the piece partway instead of
    ''' reaching the caller.
    ''' </summary>
    Friend Sub DolmanFront()
        'creates FRONT for Dolman
        'called by DrawDolmanStyles()
        Dim FFO As Double = udtSetting.ButtonWidth * 2 + 0.375

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            ' A quarter of chest plus ease gives the front width at chest level; for example,
            ' ChestCir 40 and ChestEase 4 give 11, so FArmDepth.X becomes -11.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Two thirds of Cf sets the chest depth; Cf 18 gives 12, and with Armdrop 1 the
            ' arm-depth corner lands at Y = 12 - 2 - 1 = 9.
            Depth = udtMeas.Cf / 3 * 2

            'set variables
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            FSideWaist.Y = 0
            ' Only garment type 5 chooses the side-waist width from WaistFit. With FWaist 9 and
            ' FHip 10, Straight gives -10, Slightly Fitted gives -(9 + 0.5) = -9.5, and any other
            ' value (Fitted) gives -9.
            If giGarmentType = 5 Then
                Select Case udtStyle.WaistFit
                    Case 3 '"Straight"
                        FSideWaist.X = -FHip
                    Case 2 '"Slightly Fitted"
                        FSideWaist.X = -(FWaist + Math.Abs((FHip - FWaist) / 2))
                    Case Else '1 "Fitted"
                        FSideWaist.X = -FWaist
                End Select
            Else
                ' For other garment types the side point is the hip width less 0.75, for example
                ' FHip 10 gives X = -9.25.
                FSideWaist.X = -(FHip - 0.75)
            End If

            'neckline
            Call DrawNecklineFront(0, FrontFinLength, 0, HemAllowance, 100, colUFront)

            ' The neck and shoulder points come from globals filled by DrawNecklineFront just
            ' above, so that call has to precede these reads.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The shoulder length is measured before the shoulder point moves and is published in
            ' gdFShLth for the back routines. The wrist top is then set SleeveLength + 6 + that
            ' length along the neck-to-shoulder line; SleeveLength 24 and shoulder 5 give 35.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            ' LinePt recomputes the wrist bottom half the sleeve hem circumference from the wrist
            ' top, turned by -gdRAngle. The back uses +gdRAngle so its wrist line turns the
            ' opposite way, mirroring the front.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' The shoulder point moves onto the neck-to-wrist line at the same shoulder length, so
            ' the shoulder mark sits on the sleeve top seam.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)

            ' The front underarm seam runs from the wrist bottom to the arm depth and down to the
            ' side waist. MidSidePt is handed in and later passed on to the convertible sleeve
            ' routine.
            Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)

            If udtStyle.NumFTorsoDarts > 0 Then
                Call DrawFrontWaistDarts()
            End If
            ' A detachable sleeve is split off by the convertible sleeve routine; otherwise the
            ' shoulder line and the wrist hem line are drawn on the front itself.
            If udtStyle.SleeveDetachable Then
                Call ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
            Else
                Call DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                'add dolman sleeve seam
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If

            ' These globals are published for other code: the shoulder length, gdFinWrist as the
            ' full wrist (twice one half), and the shoulder-to-arm-depth length. For example, a
            ' 5-unit wrist line gives gdFinWrist 10.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            If udtStyle.Casing Then
                Call DrawFrontWaistCasing(FChest)
            End If
            ' The torso below the arm depth is drawn here except for garment type 5, whose side
            ' waist was already chosen from WaistFit.
            If giGarmentType <> 5 Then
                Call DrawTorsoFront(FSideWaist, ArmscyeTop)
            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            ' Seam allowances are added only when SeamAll is positive and the garment type is not
            ' 5; the same rule repeats in every routine in the module.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(100, colUFront, True)
            End If

            'draw Kimono Style pocket if needed
            If udtStyle.KimonoStyle = 2 Then
                Call DrawGusset()
            End If

            ' A detachable front sleeve lives on layer 126 and is shifted 5 to the left to clear
            ' the body piece.
            If udtStyle.SleeveDetachable Then
                dpP0.X = -5
                dpP0.Y = 0
                Call SeparatePieces(126, dpP0)
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the plain dolman back on layer 104. The back's center line is at X = -gdBodyWidth, and
    ''' all widths are measured from there. It has no error handler, so exceptions go to the caller.
    ''' It reads gdFShLth, which a front routine must already have set.
    ''' </summary>
    Friend Sub DolmanBack()
        Dim BackFFO As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Call GetShirtFinLength(FrontFinLength, HemAllowance)
        ' Same quarter-chest width as the front, laid off from the back center; gdBodyWidth 24 and
        ' BChest 11 put the arm-depth corner at X = -13.
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        'set variables
        If giGarmentType = 5 Then
            ' The side waist is measured from the back center at -gdBodyWidth. With gdBodyWidth
            ' 24, BWaist 9.5 and BHip 10.5, Straight gives -13.5, Slightly Fitted gives -(24 - 10)
            ' = -14, and Fitted gives -14.5.
            Select Case udtStyle.WaistFit
                Case 3 '"Straight"
                    BSideWaist.X = -(gdBodyWidth - BHip)
                Case 2 '"Slightly Fitted"
                    BSideWaist.X = -(gdBodyWidth - (BWaist + Math.Abs((BHip - BWaist) / 2)))
                Case Else '1 "Fitted"
                    BSideWaist.X = -(gdBodyWidth - BWaist)
            End Select
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        End If
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        'neckline
        Call DrawNecklineBack(FrontFinLength, HemAllowance, 104, colUBack)

        ' The layer and color are set again after the neckline helper, so the following lines land
        ' on the back layer whatever that helper left active.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Uses the front shoulder length so that front and back sleeves reach the same wrist
        ' distance and the sleeve top seams match.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' The final shoulder point sits on the neck-to-wrist line at the front shoulder length, so
        ' the shoulder marks on front and back align when sewn.
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        Call FilledRectangleMarking(ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' The wrist bottom is placed from the just-moved shoulder point and turned by +gdRAngle,
        ' the mirror of the front construction.
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)

        If udtStyle.NumBTorsoDarts > 0 Then
            Call DrawBackWaistDarts()
        End If
        ' A detachable back sleeve goes to layer 127, and its cuff placket is drawn there too.
        ' Otherwise the placket goes on the back layer 104 with the shoulder line.
        If udtStyle.SleeveDetachable Then
            Call ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, BArmDepth)
            If udtStyle.SleeveCuff > 0 Then
                Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
            End If
        Else
            Call DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            'add dolman sleeve seam
            Call AddLineBP(TopWristPt, BottomWristPt)
            If udtStyle.SleeveCuff > 0 Then
                Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
            End If
        End If

        ' The back arm length is published alongside gdFArmLength from the front.
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        If udtStyle.Casing Then
            Call DrawBackWaistCasing(BChest)
        End If
        If giGarmentType <> 5 Then
            Call DrawTorsoBack(BSideWaist)
        End If

        ' The label is placed 3 inside the back center and 2 below the chest depth.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)


        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(104, colUBack, True)
        End If

        ' Offsets grow with the sleeve length so the pieces do not overlap. With SleeveLength 24 a
        ' detachable sleeve moves -68 and the back -73; otherwise the back moves -60.
        If udtStyle.SleeveDetachable Then
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
            dpP0.Y = 0
            Call SeparatePieces(127, dpP0)
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2 + 5)
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)
        Else
            dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)
        End If
        ' gdBackXOffset records the last shift applied to the back layer for later use elsewhere.
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws the front with a shoulder gore, a seam from part way along the shoulder curving down
    ''' to the waist dart. The center front panel is on layer 100 and the side front with the sleeve
    ''' is on layer 102. The two gore arcs start at the same shoulder point and end at the two dart
    ''' legs.
    ''' </summary>
    Friend Sub DolmanShoulderGoredFront()
        'creates FRONT for design with Dolman sleeve and shoulder gore
        'called by DrawDolmanStyles()
        Dim FFO As Double = udtSetting.ButtonWidth * 2 + 0.375

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            'set variables
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            FSideWaist.Y = 0
            If giGarmentType = 5 Then
                Select Case udtStyle.WaistFit
                    Case 3 '"Straight"
                        FSideWaist.X = -FHip
                    Case 2 '"Slightly Fitted"
                        FSideWaist.X = -(FWaist + Math.Abs((FHip - FWaist) / 2))
                    Case Else '1 "Fitted"
                        FSideWaist.X = -FWaist
                End Select
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If

            ' This local FWDart hides the module field, so the field is left unchanged here. The
            ' dart legs lie FWDart either side of FTorsoDartPosition; position 4 and width 0.5
            ' give X -3.5 and -4.5.
            Dim FWDart As Double = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - FWDart)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + FWDart)
            WaistLeftDart.Y = 0

            'neckline
            Call DrawNecklineFront(0, FrontFinLength, 0, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' The gore leaves the shoulder at half its length plus ShoulderDartPos; shoulder 5 and
            ' position 0.5 give 3. Both shoulder points start equal because the gore has no
            ' shoulder dart intake.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' MidShlth is computed with the same formula, so it coincides with ShoulderRight; it
            ' is the start of both gore arcs.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, MidShlth)

            ' The center front panel's shoulder runs only from the neck to the gore point.
            Call AddLineBP(NeckPt, MidShlth)

            P0.X = WaistRightDart.X
            P0.Y = WaistRightDart.Y + 0.25
            ' Each arc ends at a dart leg. The middle point is 0.25 directly below that leg, which
            ' fixes the curve's approach to the waist.
            Call AddArcBP(MidShlth, P0, WaistRightDart)

            ' The switch to the side-front layer comes after the center panel's gore arc, so the
            ' second arc belongs to the side front.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            Call AddArcBP(MidShlth, P0, WaistLeftDart)

            Call FilledRectangleMarking(ShoulderPt)

            ' The side-front underarm seam is drawn on layer 102 through the helper's layer
            ' argument.
            Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            If udtStyle.SleeveDetachable Then
                Call ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderRight, MidSidePt, FArmDepth)
            Else
                ' The placketed shoulder line is drawn between the gore point and the wrist top.
                Call DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                'add dolman sleeve seam
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If

            ' add long grain
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' The grainline runs vertically 3 inside the arm-depth corner, from arm depth to 2
            ' past the finished length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            Call DrawGrainline(dpP0, dpP1)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            ' The gored front also publishes its side seam length from arm depth to waist.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.Casing Then
                Call DrawFrontWaistCasing(FChest)
            End If
            If giGarmentType <> 5 Then
                Call DrawGoredTorsoFront(FSideWaist, ArmscyeTop)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(100, colUFront, True)
                Call modMarkings.AddSeams(102, colUSFront, True)
            End If

            ' The side front is shifted 4 left so it separates from the center front panel; a
            ' detachable sleeve goes 10 left.
            dpP0.X = -4
            dpP0.Y = 0
            Call SeparatePieces(102, dpP0)

            If udtStyle.SleeveDetachable Then
                dpP0.X = -10
                dpP0.Y = 0
                Call SeparatePieces(126, dpP0)
            End If
            'draw Kimono Style pocket if needed
            If udtStyle.KimonoStyle = 2 Then
                Call DrawGusset()
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the shoulder-gored back: the center back panel on layer 104, and the side back with
    ''' the sleeve on layer 105. It is built like the gored front, but widths are measured from the
    ''' back center at -gdBodyWidth and the back finished length is used.
    ''' </summary>
    Friend Sub DolmanShoulderGoredBack()
        'creates BACK for design with Dolman sleeve and shoulder gore
        'called by DrawDolmanStyles()
        Dim BackFFO As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Uses BackFinLength rather than the front length, so the hem and grainline here follow
        ' the back length.
        Call GetShirtFinLength(BackFinLength, HemAllowance)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        'set variables
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        If giGarmentType = 5 Then
            Select Case udtStyle.WaistFit
                Case 3 '"Straight"
                    BSideWaist.X = -(gdBodyWidth - BHip)
                Case 2 '"Slightly Fitted"
                    BSideWaist.X = -(gdBodyWidth - (BWaist + Math.Abs((BHip - BWaist) / 2)))
                Case Else '1 "Fitted"
                    BSideWaist.X = -(gdBodyWidth - BWaist)
            End Select
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        End If
        BSideWaist.Y = 0
        ' This local BWDart hides the module field. The legs lie BWDart either side of
        ' BTorsoDartPosition from the back center; gdBodyWidth 24, position 4 and BWDart 0.5 give
        ' X -19.5 and -20.5.
        Dim BWDart As Double = GetBackDartWidth(BWaist, BHip)
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + BWDart))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - BWDart))
        WaistLeftDart.Y = 0

        'neckline
        Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The sleeve length again adds the front shoulder length, so both gored halves reach the
        ' same wrist.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' When a ShoulderLength setting is present the shoulder end drops 0.25. The next Locate
        ' pulls it back to the front shoulder length along the new slant, so the length still
        ' matches the front.
        If udtSetting.ShoulderLength <> 0 Then
            ShoulderPt.Y = ShoulderPt.Y + 0.25
        End If
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' Half the front shoulder length plus ShoulderDartPos, measured along the neckline
        ' helper's original neck-to-shoulder points; both gore points take the same position.
        LegLength = (gdFShLth / 2) + udtSetting.ShoulderDartPos
        Locate(gdpBNeckPt, gdpBShldPt, LegLength, ShoulderRight)
        Locate(gdpBNeckPt, gdpBShldPt, LegLength, ShoulderLeft)

        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        ' The center back gore arc ends at the left dart leg, nearer the back center. It is drawn
        ' before the layer switch, so it stays on the back panel.
        Call AddArcBP(ShoulderRight, P0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The shoulder mark for the side back sits half a shoulder length from the gore point
        ' toward the wrist.
        Locate(ShoulderRight, TopWristPt, gdFShLth / 2, ShoulderPt)
        Call FilledRectangleMarking(ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        Call AddArcBP(ShoulderRight, P0, WaistRightDart)

        ' add long grain
        dpP0.X = WaistRightDart.X + 2
        ' The side-back grainline starts 2 beside the right dart leg and 5 above the gore point,
        ' and runs to 2 past the finished length.
        dpP0.Y = ShoulderRight.Y - 5
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2
        Call DrawGrainline(dpP0, dpP1)
        Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, colUSBack)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        If udtStyle.SleeveDetachable Then
            ' ShoulderLeft is passed as the sleeve's shoulder reference, so the detachable back
            ' sleeve starts at the gore point.
            Call ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)

            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            If udtStyle.SleeveCuff > 0 Then
                Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
            End If
        Else
            Call DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            'add dolman sleeve seam
            Call AddLineBP(TopWristPt, BottomWristPt)
            If udtStyle.SleeveCuff > 0 Then
                Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 105, colUSBack)
            End If
        End If
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        If udtStyle.Casing Then
            Call DrawBackWaistCasing(BChest)
        End If
        If giGarmentType <> 5 Then
            Call DrawGoredTorsoBack(BSideWaist)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = BArmDepth.Y + 3
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(104, colUBack, True)
            Call modMarkings.AddSeams(105, colUSBack, True)
        End If

        ' Pieces are stepped left from a base that depends on the sleeve. With SleeveLength 24: a
        ' detachable sleeve moves -70, the side back -77 and the back -86; without one, the side
        ' back moves -72 and the back -81.
        If udtStyle.SleeveDetachable Then
            dpP0.X = -(10 + (udtSetting.SleeveLength + 6) * 2)
            dpP0.Y = 0
            Call SeparatePieces(127, dpP0)
        Else
            dpP0.X = -(5 + (udtSetting.SleeveLength + 6) * 2)
        End If
        dpP0.X = dpP0.X - 7
        dpP0.Y = 0
        Call SeparatePieces(105, dpP0)

        ' Both shift amounts are stored so other code can find where the side back and back ended
        ' up.
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 9
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Draws the front with a dolman sleeve under a front yoke: the yoke on layer 131 and the body
    ''' on layer 100. Both layers get the same yoke seam, so the pieces match along it.
    ''' </summary>
    Friend Sub YokedDolmanFront()
        'creates FRONT for design with Dolman sleeve and Front yoke
        'yoke is cut on grain from this piece
        'called by DrawDolmanStyles()
        Dim UnderarmPt As Point2d, PY1 As Point2d
        Try
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            Call GetExtensions(FExtension, BExtension)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Neck and shoulder points are computed here directly, because no neckline is drawn on
            ' the body before the yoke.
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(0)

            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            ' This variant sets depth from half of Cb instead of two thirds of Cf.
            Depth = udtMeas.Cb / 2

            'set variables
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' The hem side point, at hip width and finished length, is the lower end of the fitted
            ' side seam.
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ' Giving the shoulder point the neck point's Y makes the shoulder-to-sleeve line
            ' horizontal.
            ShoulderPt.Y = gdpFNeckPt.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The underarm point is set up the sleeve underarm by half the side seam length; a
            ' side seam of 8 puts it 4 from the arm-depth corner.
            Locate(FArmDepth, BottomWristPt, LegLength / 2, UnderarmPt)
            PY1.X = 0
            ' The yoke line height at center front is 1.5 below the underarm point for yoke styles
            ' 1 and 5, and is raised by FYokeDepth for styles 2 and 3.
            Select Case udtStyle.YokeStyle
                Case 1, 5
                    PY1.Y = UnderarmPt.Y + 1.5
                Case 2, 3
                    PY1.Y = UnderarmPt.Y + 1.5 - udtSetting.FYokeDepth
            End Select

            ' The neckline, sleeve top, wrist and underarm lines below are drawn on the yoke
            ' layer.
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            Call DrawYokeFrontNeckline(PY1.Y, 0)

            'add dolman sleeve seam
            Call AddLineBP(NeckPt, TopWristPt)

            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)

            Call AddLineBP(TopWristPt, BottomWristPt)
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)

            ' underarm seam
            Call AddLineBP(BottomWristPt, UnderarmPt)
            Call FilledCircleMarking(UnderarmPt)
            ' yoke top Drop
            dpP0.X = ShoulderPt.X
            ' The yoke seam starts at the shoulder column 1.5 below the underarm point, curves
            ' into the underarm point, and runs to the center-front yoke point, straight or curved
            ' by yoke style.
            dpP0.Y = UnderarmPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, UnderarmPt)
            Select Case udtStyle.YokeStyle
                Case 1, 3, 4
                    Call AddLineBP(dpP0, PY1)
                Case 2
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    Call AddArcBP(dpP0, dpP1, PY1)
            End Select

            ' The body layer gets its own center front and a repeat of the same yoke seam, so both
            ' pieces share that edge.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call DrawCenterFront(0, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            ' yoke top Drop
            dpP0.X = ShoulderPt.X
            dpP0.Y = UnderarmPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, UnderarmPt)
            Select Case udtStyle.YokeStyle
                Case 2
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    Call AddArcBP(dpP0, dpP1, PY1)
                Case Else
                    Call AddLineBP(dpP0, PY1)
            End Select

            '--------------------------------------------Kimono Style Armscye_____________________________
            Select Case udtStyle.KimonoStyle
                ' Kimono style 1 curves the underarm: P0 sits halfway down the side seam, P2
                ' halfway between P0 and the underarm point, and P2 is pulled halfway toward the
                ' arm-depth corner to shape the arc.
                Case 1
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    LocateMid(P0, UnderarmPt, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    Call AddArcBP(P0, P2, UnderarmPt)
                    ' A straight cut sets the side waist directly under the arm-depth corner. Any
                    ' other fit draws the side darts from the upper side point down to the hem
                    ' side point.
                    If udtStyle.WaistFit = 3 Then
                        'straight
                        'if straight cut
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, P0)
                    Else
                        Call DrawFrontSideDarts(P0, FSideHem)
                    End If
                    Call FilledCircleMarking(P0)
                    Call FilledCircleMarking(UnderarmPt)
                ' Kimono style 2 keeps a sharp corner at arm depth for a gusset. A rectangle and a
                ' diamond mark the seam-allowance distance on the sleeve edge and the side edge,
                ' and DrawGusset draws the gusset later.
                Case 2
                    Call AddLineBP(UnderarmPt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    Call RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then
                        'straight
                        'if straight cut
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, FArmDepth)
                    Else
                        Call DrawFrontSideDarts(FArmDepth, FSideHem)
                    End If
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    Call DrawDiamondMarking(dpP0)

                    ' The slash line aims along the bisector of the corner. P0 and P1 are 3 from
                    ' the corner on each edge, P2 is their midpoint, and the end point is placed 3
                    ' beyond the corner on the line from P2 through it.
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    Call DrawMarkings(FArmDepth, P0)
                    Call CircleMarking(P0)
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then
                Call DrawFrontWaistDarts()
            End If
            If giGarmentType <> 5 Then
                Call DrawTorsoFront(FSideWaist, ArmscyeTop)
            End If

            ' Body and yoke labels sit 2 below and 4 above the yoke line.
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = PY1.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = PY1.Y + 4
            gsPieceName = "Yoke Front"
            Call DrawText(dpP0, 131)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(100, colUFront, True)
                Call modMarkings.AddSeams(131, colYFront, True)
            End If

            'draw Kimono Style pocket if needed
            If udtStyle.KimonoStyle = 2 Then
                Call DrawGusset()
            End If

            ' The yoke is lifted 4 so it separates from the body piece it was traced from.
            dpP0.X = 0
            dpP0.Y = 4
            Call SeparatePieces(131, dpP0)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back under a back yoke: the yoke on layer 132 and the body on layer 104. The
    ''' center line is at -gdBodyWidth, and the body gets a repeat of the yoke seam. It also marks
    ''' the wrist-opening detail for the chosen sleeve placket or cuff.
    ''' </summary>
    Friend Sub YokedDolmanBack()
        'creates BACK for design with Dolman sleeve and Front yoke
        'called by DrawDolmanStyles()
        Dim UnderarmPt As Point2d, T1 As Point2d, T2 As Point2d, PY As Point2d, P3 As Point2d, T3 As Point2d
        Dim WristLength As Double

        Call GetShirtFinLength(FrontFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetExtensions(FExtension, BExtension)

        ' The back side waist is fixed at the waist width here, apart from the straight-cut case
        ' below.
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        Depth = udtMeas.Cb / 2
        'set variables
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBNeckPt.Y

        ' The sleeve length adds the front shoulder length from gdFShLth, and the shoulder mark is
        ' placed at that length from the neck.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        ' The underarm point uses the front's FArmDepth and FSideWaist from the module fields, so
        ' the back underarm matches the front one drawn earlier.
        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        Locate(FArmDepth, BottomWristPt, LegLength / 2, UnderarmPt)

        ' The yoke seam ends on the back center line; yoke styles 2 and 3 raise it by BYokeDepth.
        PY.X = -gdBodyWidth
        Select Case udtStyle.YokeStyle
            Case 1, 5
                PY.Y = UnderarmPt.Y + 1.5
            Case 2, 3
                PY.Y = UnderarmPt.Y + 1.5 - udtSetting.BYokeDepth
        End Select

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        Call DrawYokeBackNeckline(PY.Y)

        ' The sleeve top, wrist and underarm lines go on the yoke layer; the shoulder mark sits on
        ' the sleeve top line.
        Call AddLineBP(NeckPt, TopWristPt)

        Call FilledRectangleMarking(ShoulderPt)
        Call AddLineBP(TopWristPt, BottomWristPt)
        Call AddLineBP(BottomWristPt, UnderarmPt)
        Call FilledCircleMarking(UnderarmPt)

        ' yoke top Drop
        dpP0.X = ShoulderPt.X
        dpP0.Y = UnderarmPt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, UnderarmPt)
        Select Case udtStyle.YokeStyle
            Case 1, 3, 5
                Call AddLineBP(dpP0, PY)
            Case 2
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                Call AddArcBP(dpP0, dpP1, PY)
        End Select

        'draw Back neckline facing
        Call DrawCenterBack(FrontFinLength, PY.Y, HemAllowance, 104, colUBack)

        ' After DrawCenterBack the back layer is set explicitly before the repeated yoke seam is
        ' drawn on the body.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' yoke top Drop
        dpP0.X = ShoulderPt.X
        dpP0.Y = UnderarmPt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, UnderarmPt)
        Select Case udtStyle.YokeStyle
            Case 1, 3, 5
                Call AddLineBP(dpP0, PY)
            Case 2
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                Call AddArcBP(dpP0, dpP1, PY)
        End Select

        '--------------------------------------------Kimono Style Armscye______________________________
        Select Case udtStyle.KimonoStyle
            ' Same curved-underarm construction as the front, but measured from the back arm-depth
            ' corner; a straight cut moves the side waist under that corner.
            Case 1
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                LocateMid(P0, UnderarmPt, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                Call AddArcBP(P0, P2, UnderarmPt)

                If udtStyle.WaistFit = 3 Then 'straight cut
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, P0)
                Else
                    Call DrawBackSideDarts(P0, BSideHem)
                End If
                Call FilledCircleMarking(P0)
                Call FilledCircleMarking(UnderarmPt)
            Case 2
                Call AddLineBP(UnderarmPt, BArmDepth)

                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                Call RectangleMarking(dpP0)

                If udtStyle.WaistFit = 3 Then
                    'straight
                    'if straight cut
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, BArmDepth)
                Else
                    Call DrawBackSideDarts(BArmDepth, BSideHem)
                End If

                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                Call DrawDiamondMarking(dpP0)

                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                Call DrawMarkings(BArmDepth, P0)
                Call CircleMarking(P0)
        End Select
        'sleeve details
        WristLength = LINELENGTH(TopWristPt, BottomWristPt)
        ' Wrist-opening points: T1 a quarter of the wrist up from the bottom, T2 0.5 lower, and P3
        ' and T3 1 and 1.5 past T1. A wrist of 8 puts T1 2 up and T2 1.5 up.
        Locate(BottomWristPt, TopWristPt, WristLength / 4, T1)
        Locate(BottomWristPt, TopWristPt, WristLength / 4 - 0.5, T2)
        Locate(T1, TopWristPt, 1, P3)
        Locate(T1, TopWristPt, 1.5, T3)
        Select Case udtStyleText.SleevePlacket
            ' A tailored placket is one leg 6.5 long, turned by gdRAngle from the wrist.
            Case "Tailored"
                'dolman sleeve underarm placket
                Dim FlatRadius As Double = 6.5
                Locate(T1, TopWristPt, FlatRadius, P3)
                LinePt(T1, P3, FlatRadius, gdRAngle, P3)
                Call DrawDartLeg(T1, P3)
            ' A bias-bound opening is a 3-long slit. Its two sides meet the wrist 0.125 either
            ' side of T1, so the opening at the wrist is 0.25 wide.
            Case "Bias Bound"
                Locate(T1, TopWristPt, 3, P3)
                LinePt(T1, P3, 3, gdRAngle, P3)
                Locate(T1, BottomWristPt, 0.125, T2)
                Call DrawDartLeg(P3, T2)
                Call FilledEaseCircleMarking(T2)
                Locate(T1, BottomWristPt, -0.125, T2)
                Call DrawDartLeg(P3, T2)
                Call DrawDartLeg(T1, P3)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        ' Cuff styles 3, 7 and 8 add no wrist marking. Style 2 draws the same
                        ' narrow slit as the bias binding, and other cuff styles get ease marks
                        ' instead.
                        Case 3, 7, 8
                        Case 2
                            ' socket
                            Locate(T1, TopWristPt, 3, P3)
                            LinePt(T1, P3, 3, gdRAngle, P3)
                            Locate(T1, BottomWristPt, 0.125, T2)
                            Call DrawDartLeg(P3, T2)
                            Call FilledEaseCircleMarking(T2)
                            Locate(T1, BottomWristPt, -0.125, T2)
                            Call DrawDartLeg(P3, T2)
                            Call DrawDartLeg(T1, P3)
                        Case Else
                            Call FilledEaseCircleMarking(T1)
                            Call EaseCircleMarking(P3)
                            Call EaseRectangleMarking(T2)
                            Call EaseRectangleMarking(T3)
                    End Select
                End If
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            Call DrawBackWaistDarts()
        End If
        If giGarmentType <> 5 Then
            Call DrawTorsoBack(BSideWaist)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = PY.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = PY.Y + 4
        gsPieceName = "Yoke Back"
        Call DrawText(dpP0, 132)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(104, colUBack, True)
            Call modMarkings.AddSeams(132, colYBack, True)
        End If

        ' With SleeveLength 24 both body and yoke move -60; the yoke also moves down 4 to separate
        ' it.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 4
        Call SeparatePieces(132, dpP0)

        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws the yoked front with a princess seam. Below the yoke, the seam runs from the yoke line
    ''' down to a dart point and on to the waist dart. It splits the body into a center front on
    ''' layer 100 and a side front on layer 102, with the yoke on layer 131.
    ''' </summary>
    Friend Sub YokedDolmanPrincessFront()
        'creates FRONT for design with Dolman sleeve and Front yoke
        'yoke is cut on grain from this piece
        'called by DrawDolmanStyles()
        Dim UnderarmPt As Point2d, PY1 As Point2d
        Try
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            Call GetExtensions(FExtension, BExtension)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            Depth = udtMeas.Cb / 2

            'set variables
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            ' Neck and shoulder globals are read as already set; unlike the plain yoked front,
            ' this routine does not compute them first.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFNeckPt.Y


            ' The dart tip sits at FTorsoDartPosition from center front and UFDartLength down, and
            ' the legs lie FWDart either side; position 4 and width 0.5 give -3.5 and -4.5.
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = FUDartPoint.X + FWDart
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart
            WaistLeftDart.Y = 0


            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(FArmDepth, BottomWristPt, LegLength / 2, UnderarmPt)
            PY1.X = 0
            ' Here the yoke line is always 1.5 below the underarm point, whatever the yoke style.
            PY1.Y = UnderarmPt.Y + 1.5

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            Call DrawYokeFrontNeckline(PY1.Y, 0)

            'add dolman sleeve seam
            Call AddLineBP(NeckPt, TopWristPt)
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)

            Call AddLineBP(TopWristPt, BottomWristPt)
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)

            'add underarm seam
            Call AddLineBP(BottomWristPt, UnderarmPt)
            Call FilledCircleMarking(UnderarmPt)
            ' yoke top Drop
            dpP0.X = ShoulderPt.X
            dpP0.Y = UnderarmPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, UnderarmPt)
            Call AddLineBP(dpP0, PY1)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call DrawCenterFront(0, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            'dart
            ShoulderRight.X = FUDartPoint.X
            ' Both princess seam ends sit on the yoke line directly above the dart tip.
            ShoulderRight.Y = PY1.Y
            ShoulderLeft.X = FUDartPoint.X
            ShoulderLeft.Y = PY1.Y

            ' The center panel takes the yoke edge, the seam down to the dart tip, and the right
            ' dart leg.
            Call AddLineBP(ShoulderRight, PY1)
            Call AddLineBP(ShoulderRight, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            ' From here on, lines belong to the side front.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The side-front seam leaves the yoke, stops 2 short of the dart tip, and rejoins 2
            ' below it toward the left leg. It is straight when there are no torso darts,
            ' otherwise an arc shaped by a point 1.75 along.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call AddLineBP(ShoulderLeft, P0)
            Call AddLineBP(WaistLeftDart, P1)
            If udtStyle.NumFTorsoDarts = 0 Then
                Call AddLineBP(P0, P1)
            Else
                Call AddArcBP(P0, P2, P1)
            End If

            ' yoke top Drop
            dpP0.X = ShoulderPt.X
            dpP0.Y = UnderarmPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, UnderarmPt)
            ' The side front also gets the yoke seam from the shoulder column across to the
            ' princess seam.
            Call AddLineBP(dpP0, ShoulderLeft)

            '--------------------------------------------Kimono Style Armscye_____________________________
            Select Case udtStyle.KimonoStyle
                Case 1
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    LocateMid(P0, UnderarmPt, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    Call AddArcBP(P0, P2, UnderarmPt)

                    If udtStyle.WaistFit = 3 Then
                        'straight
                        'if straight cut
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, P0)
                    Else
                        Call DrawFrontSideDarts(P0, FSideHem)
                    End If
                    Call FilledCircleMarking(P0)
                    Call FilledCircleMarking(UnderarmPt)
                Case 2
                    Call AddLineBP(UnderarmPt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    Call RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then
                        'straight
                        'if straight cut
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, FArmDepth)
                    Else
                        Call DrawFrontSideDarts(FArmDepth, FSideHem)
                    End If
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    Call DrawDiamondMarking(dpP0)

                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    Call DrawMarkings(FArmDepth, P0)
                    Call CircleMarking(P0)
            End Select

            ' The grainline runs 2 beyond the dart tip, on the side-front side, from 2 above the
            ' yoke line to 2 past the finished length.
            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = ShoulderRight.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 2
            Call DrawGrainline(dpP0, dpP1)

            ' The gored torso helper is used because the body is split into panels.
            If giGarmentType <> 5 Then
                Call DrawGoredTorsoFront(FSideWaist, ArmscyeTop)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = PY1.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = ShoulderLeft.X - 3
            dpP0.Y = PY1.Y - 2
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = PY1.Y + 4
            gsPieceName = "Yoke Front"
            Call DrawText(dpP0, 131)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(100, colUFront, True)
                Call modMarkings.AddSeams(102, colUSFront, True)
                Call modMarkings.AddSeams(131, colYFront, True)
            End If
            'draw Kimono Style pocket if needed
            If udtStyle.KimonoStyle = 2 Then
                Call DrawGusset()
            End If
            ' The side front moves 4 left and the yoke moves 4 down to separate them from the
            ' center panel.
            dpP0.X = -4
            dpP0.Y = 0
            Call SeparatePieces(102, dpP0)

            dpP0.X = 0
            dpP0.Y = 4
            Call SeparatePieces(131, dpP0)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the yoked back with a princess seam: the center back on layer 104, the side back on
    ''' layer 105 and the yoke on layer 132. It uses the front's arm depth and side waist for the
    ''' underarm point, so a front routine must have run first.
    ''' </summary>
    Friend Sub YokedDolmanPrincessBack()
        'creates BACK for design with Dolman sleeve and Front yoke
        'called by DrawDolmanStyles()
        Dim UnderarmPt As Point2d, T1 As Point2d, T2 As Point2d, PY As Point2d, P3 As Point2d, T3 As Point2d

        Call GetShirtFinLength(FrontFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetExtensions(FExtension, BExtension)

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        Depth = udtMeas.Cb / 2
        'set variables
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        ' The dart tip is BTorsoDartPosition from the back center and UBDartLength down;
        ' gdBodyWidth 24 and position 4 give X -20.
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)

        BUDartPoint.Y = udtSetting.UBDartLength

        ' The legs lie BWDart either side of the tip; BWDart 0.5 gives -20.5 and -19.5.
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart
        WaistRightDart.Y = 0

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBNeckPt.Y

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        ' The underarm point is placed from the front arm-depth corner toward the back wrist, by
        ' half the front side seam length.
        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        Locate(FArmDepth, BottomWristPt, LegLength / 2, UnderarmPt)
        PY.X = -gdBodyWidth
        PY.Y = UnderarmPt.Y + 1.5

        ' Both princess ends sit on the yoke line above the dart tip.
        ShoulderLeft.X = BUDartPoint.X
        ShoulderLeft.Y = PY.Y
        ShoulderRight.X = BUDartPoint.X
        ShoulderRight.Y = PY.Y

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        Call DrawYokeBackNeckline(PY.Y)

        Call AddLineBP(NeckPt, TopWristPt)

        Call FilledRectangleMarking(ShoulderPt)
        Call AddLineBP(TopWristPt, BottomWristPt)
        Call AddLineBP(BottomWristPt, UnderarmPt)

        ' yoke top Drop
        dpP0.X = ShoulderPt.X
        dpP0.Y = UnderarmPt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, UnderarmPt)
        Call AddLineBP(dpP0, PY)
        'draw Back neckline facing
        Call DrawCenterBack(FrontFinLength, PY.Y, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'dart
        Call AddLineBP(ShoulderLeft, PY)
        ' The center back panel takes the yoke edge, the seam down to the left leg, and the seam
        ' up to the yoke. The curve through a point 0.25 below the tip shapes the seam toward the
        ' yoke end.
        Call AddLineBP(BUDartPoint, WaistLeftDart)
        Call AddLineBP(BUDartPoint, ShoulderLeft)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        Call AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        ' The rest of the seam lines belong to the side back layer.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' yoke top Drop
        dpP0.X = ShoulderPt.X
        dpP0.Y = UnderarmPt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, UnderarmPt)
        ' The side back's yoke edge runs from the princess seam to the shoulder column.
        Call AddLineBP(ShoulderRight, dpP0)

        Call AddLineBP(BUDartPoint, ShoulderRight)
        Call AddLineBP(WaistRightDart, BUDartPoint)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        Call AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        ' The grainline is 2 to the side of the dart tip and runs from 2 above the yoke line to 2
        ' past the finished length.
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = ShoulderRight.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = FrontFinLength + 2
        Call DrawGrainline(dpP0, dpP1)

        '--------------------------------------------Kimono Style Armscye______________________________
        Select Case udtStyle.KimonoStyle
            Case 1
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                LocateMid(P0, UnderarmPt, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                Call AddArcBP(P0, P2, UnderarmPt)

                If udtStyle.WaistFit = 3 Then
                    'straight
                    'if straight cut
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, P0)
                Else
                    Call DrawBackSideDarts(P0, BSideHem)
                End If
                Call FilledCircleMarking(P0)
                Call FilledCircleMarking(UnderarmPt)
            Case 2
                Call AddLineBP(UnderarmPt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                Call RectangleMarking(dpP0)

                If udtStyle.WaistFit = 3 Then
                    'straight
                    'if straight cut
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, BArmDepth)
                Else
                    Call DrawBackSideDarts(BArmDepth, BSideHem)
                End If
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                Call DrawDiamondMarking(dpP0)

                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                Call DrawMarkings(BArmDepth, P0)
                Call CircleMarking(P0)
        End Select
        'sleeve details
        Dim WristLength As Double = LINELENGTH(TopWristPt, BottomWristPt)
        ' Same wrist-opening points as the plain yoked back: T1 a quarter up from the bottom and
        ' T2 0.5 below it.
        Locate(BottomWristPt, TopWristPt, WristLength / 4, T1)
        Locate(BottomWristPt, TopWristPt, WristLength / 4 - 0.5, T2)
        Locate(T1, TopWristPt, 1, P3)
        Locate(T1, TopWristPt, 1.5, T3)

        ' This variant has no tailored placket case; such a setting falls through to the
        ' cuff-based markings.
        Select Case udtStyleText.SleevePlacket
            Case "Bias Bound"
                Locate(T1, TopWristPt, 3, P3)
                LinePt(T1, P3, 3, gdRAngle, P3)
                Locate(T1, BottomWristPt, 0.125, T2)
                Call DrawDartLeg(P3, T2)
                Call FilledEaseCircleMarking(T2)
                Locate(T1, BottomWristPt, -0.125, T2)
                Call DrawDartLeg(P3, T2)
                Call DrawDartLeg(T1, P3)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 3, 7, 8
                        Case 2
                            ' socket
                            Locate(T1, TopWristPt, 3, P3)
                            LinePt(T1, P3, 3, gdRAngle, P3)
                            Locate(T1, BottomWristPt, 0.125, T2)
                            Call DrawDartLeg(P3, T2)
                            Call FilledEaseCircleMarking(T2)
                            Locate(T1, BottomWristPt, -0.125, T2)
                            Call DrawDartLeg(P3, T2)
                            Call DrawDartLeg(T1, P3)
                        Case Else
                            Call FilledEaseCircleMarking(T1)
                            Call EaseCircleMarking(P3)
                            Call EaseRectangleMarking(T2)
                            Call EaseRectangleMarking(T3)
                    End Select
                End If
        End Select

        If giGarmentType <> 5 Then
            Call DrawGoredTorsoBack(BSideWaist)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = PY.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = PY.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = PY.Y + 4
        gsPieceName = "Yoke Back"
        Call DrawText(dpP0, 132)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(104, colUBack, True)
            Call modMarkings.AddSeams(105, colUSBack, True)
            Call modMarkings.AddSeams(132, colYBack, True)
        End If
        ' With SleeveLength 24 the back and yoke move -60, and the yoke also moves 4 down.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        ' The side back moves only -54 for SleeveLength 24, which leaves it 6 to the right of the
        ' back; that shift is stored in gdSideBackXOffset.
        dpP0.X = -((udtSetting.SleeveLength + 3) * 2)
        dpP0.Y = 0
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 4
        Call SeparatePieces(132, dpP0)
    End Sub
End Module
