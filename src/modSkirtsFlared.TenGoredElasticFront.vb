' Drafts the front of a flared ten-gored skirt as three pattern pieces, each on its own layer: the
' side front (piece 110, layer 5), the centre front gore (109, layer 7) and the centre front panel
' (108, layer 1). Dimensions, dart points and the hemline are first loaded into shared module
' state. For each piece, one of several cases is chosen by comparing udtSetting.FlareDepth with
' zero, HipDepth and LFDartLength, and the seams are drawn from the dart points down to the hem.
' Waist lengths are summed into gdFWaistLength and hem lengths into gdFHemline, then seams and
' piece separation are added, and any exception goes to GeneralError.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module modSkirtsFlared
	
	' ======================
    ' Darts
	
	' Создание плоской клиньевой юбки
    Friend Sub FlaredTenGoredElasticSkirtFront()
        ' FCenterLegHem and SideFrontLegHem are reused for each piece, and later sections
        ' sometimes change only their X, so their Y carries over from the side-front section.
        ' CfHemPt is passed to CalcFrontSkirtHemline and later starts the centre front hemline.
        Dim FCenterLegHem, SideFrontLegHem, CfHemPt, FPanelLegHem As Point2d
        ' Starts directly below the second dart point at Y = 0 and ends as the lower end of the
        ' side front's dart-side edge, where the side front hemline finishes.
        Dim FSideWaistEnd As Point2d
        Try
            ' Выравниваем пояс и бока панелей. 


            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' Fills both darts' legs and points. The centre panel waist runs from CfWaistPt to
            ' RDart1, the gore waist from LDart1 to RDart2, and the side front waist from LDart2
            ' to FSideWaist.
            Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)  ' Получаем точки вытачек на лине талии


            ' FSideHem is passed here, and every flare case below recomputes it; the FlareDepth >
            ' HipDepth case also uses this value to set the direction below the hip.
            Call CalcFrontSkirtHemline(CfHemPt, FSideHip, FSideHem)

            ' Draws the front seams between the centre front waist and hem points before the gore
            ' layers are selected.
            SkirtFrontSeams(CfWaistPt, CfHemPt)


            ' Рисуем переднюю клиновую панель
            Call GetLayer(iLayerNum, colLayerColor, 5)

            ' Giving each dart leg its point's X turns both legs of a dart into one vertical line,
            ' so the two panels that share the dart start their edges at the same X.
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            RDart2.X = DartPt2.X
            LDart2.X = DartPt2.X

            ' Each of these points sits straight below the second dart point at Y = 0 and serves
            ' as the far end of the line that LinePt rotates.
            FCenterHem.X = DartPt2.X
            FCenterHem.Y = 0

            SideFrontHem.X = DartPt2.X
            SideFrontHem.Y = 0

            FSideWaistEnd.X = DartPt2.X
            FSideWaistEnd.Y = 0

            ' With waist style 3, the side waist moves to the hip's X, which makes the seam above
            ' the hip vertical; that style then draws a straight line instead of an arc.
            If udtStyle.LWaist = 3 Then FSideWaist.X = FSideHip.X   ' Задаём FSideWaist относительно наклона данной талии
            ' *** Расклешёный силуэт ***			
            If udtSetting.FlareDepth = 0 Then						' 1) Расклешения нет
                ' FlareDepth 0: the flare starts at the waist itself, from the dart point on one
                ' edge and the side waist on the other.
                FCenterLegHem.X = DartPt2.X
                FCenterLegHem.Y = DartPt2.Y

                SideFrontLegHem.X = FSideWaist.X
                SideFrontLegHem.Y = FSideWaist.Y

                ' dpP1 lies directly below the side waist at the Y of FSideWaistEnd and is the
                ' reference for the angle; HemFlare is divided by five, so HemFlare 2.5 passes
                ' 0.5.
                dpP1.X = FSideWaist.X
                dpP1.Y = FSideWaistEnd.Y

                ' Определяем угол расклешения в зависимости от величины hemflare
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)
                ' Draws the dart leg as the top of the dart-side edge and marks the dart point.
                Call AddLineBP(LDart2, DartPt2)
                FilledRectangleMarking(DartPt2)

                ' Вычисляем край боковой линии переда
                LegLength = LINELENGTH(FSideHip, FSideWaist)

                ' Both long edges of a piece use the same dAngle with opposite signs, so they fan
                ' in opposite directions.
                Call LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
                ' Re-measures the side seam from the waist to FinLength less SsDrop, so the side
                ' hem sits at the finished length adjusted by the side drop.
                Call Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
                Call AddLineBP(FSideWaist, FSideHem)

                ' Вычисляем расклешение низа от переднего центра талии.
                LegLength = LINELENGTH(FCenterLegHem, FSideWaistEnd)
                ' The dart-side edge is rotated by +dAngle about the dart point, mirroring the
                ' side seam.
                Call LinePt(FCenterLegHem, FSideWaistEnd, LegLength, dAngle, FSideWaistEnd)
                Call AddLineBP(FCenterLegHem, FSideWaistEnd)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                ' FlareDepth is nonzero and less than HipDepth, so the flare starts above the hip.
                FCenterLegHem.X = DartPt2.X
                FCenterLegHem.Y = DartPt2.Y

                Select Case udtStyle.LWaist
                    Case 3
                        ' Waist style 3 uses a straight side seam down to FlareDepth; other styles
                        ' follow an arc.
                        Call Locate(FSideWaist, FSideHip, udtSetting.FlareDepth, SideFrontLegHem)   ' Добавляем линию бока
                        Call AddLineBP(FSideWaist, SideFrontLegHem)
                    Case Else
                        dpP1.X = FSideHip.X
                        ' This point is offset 0.25 in Y from the hip and shapes the curve that
                        ' locates the flare start.
                        dpP1.Y = FSideHip.Y + 0.25

                        ' Смещаем бок на величину расклешения
                        Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SideFrontLegHem)
                        dpP1.X = SideFrontLegHem.X
                        ' Middle point of the drawn side arc, offset 0.25 in Y from the flare
                        ' start.
                        dpP1.Y = SideFrontLegHem.Y + 0.25
                        Call AddArcBP(FSideWaist, dpP1, SideFrontLegHem)
                End Select

                ' Reference point straight below the flare start at the level of FSideWaistEnd,
                ' used for both the angle and the leg length.
                dpP1.X = SideFrontLegHem.X
                dpP1.Y = FSideWaistEnd.Y

                ' Определяем угол расклешения в зависимости от величины hemflare
                dAngle = INCHtoRAD(SideFrontLegHem, dpP1, udtSetting.HemFlare / 5)

                ' Вычисляем расклешение низа от переднего центра талии.
                LegLength = LINELENGTH(SideFrontLegHem, dpP1)

                ' The lower side seam fans out from the flare start instead of from the waist.
                Call LinePt(SideFrontLegHem, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(SideFrontLegHem, FSideHem)

                ' When the flare starts at or below the dart's end, the dart-side edge drops
                ' vertically from the dart point to the flare level before fanning; otherwise it
                ' fans from the dart point.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' *** Большой клиньевой силуэт, dart is already determined **
                    FCenterLegHem.X = DartPt2.X
                    FCenterLegHem.Y = SideFrontLegHem.Y

                    ' Вычисляем расклешение низа от переднего центра талии.
                    LegLength = LINELENGTH(FCenterLegHem, FSideWaistEnd)
                    Call LinePt(FCenterLegHem, FSideWaistEnd, LegLength, dAngle, FSideWaistEnd)

                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(DartPt2, FCenterLegHem)
                    Call AddLineBP(FCenterLegHem, FSideWaistEnd)
                    FilledRectangleMarking(DartPt2)
                Else

                    FCenterLegHem.X = DartPt2.X
                    FCenterLegHem.Y = DartPt2.Y

                    ' Вычисляем расклешение низа от переднего центра талии.
                    LegLength = LINELENGTH(FCenterLegHem, FSideWaistEnd)
                    Call LinePt(FCenterLegHem, FSideWaistEnd, LegLength, dAngle, FSideWaistEnd)

                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(FCenterLegHem, FSideWaistEnd)
                    FilledRectangleMarking(DartPt2)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                ' *** 3) Flare is at Hip level ***************
                FCenterLegHem.X = DartPt2.X
                FCenterLegHem.Y = -udtSetting.LFDartLength   ' Set to equal front Hemline at Princess (face dart length)

                ' Flare is at hip level, so the side seam changes direction at the hip point.
                SideFrontLegHem.X = FSideHip.X
                SideFrontLegHem.Y = FSideHip.Y

                Select Case udtStyle.LWaist
                    Case 3
                        Select Case udtStyle.LClosure
                            ' Closure 21 draws markings between waist and hip instead of the seam
                            ' line.
                            Case 21 : DrawMarkings(FSideWaist, FSideHip)
                            Case Else : Call AddLineBP(FSideWaist, FSideHip)
                        End Select
                    Case Else
                        ' Other waist styles draw the waist-to-hip seam as an arc whose middle
                        ' point is offset 0.25 in Y from the hip.
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25

                        Call AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select

                dpP1.X = SideFrontLegHem.X
                dpP1.Y = FSideWaistEnd.Y

                ' Определяем угол расклешения в зависимости от величины hemflare
                dAngle = INCHtoRAD(SideFrontLegHem, dpP1, udtSetting.HemFlare / 5)

                ' Вычисляем расклешение низа от переднего центра талии.
                LegLength = LINELENGTH(SideFrontLegHem, dpP1)

                Call LinePt(SideFrontLegHem, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(SideFrontLegHem, FSideHem)

                ' Same dart-length test as the above-hip case, except that the vertical drop ends
                ' at the hip's Y.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' *** A large flared hem, dart is already determined **
                    FCenterLegHem.X = DartPt2.X
                    FCenterLegHem.Y = FSideHip.Y

                    ' Вычисляем расклешение низа от переднего центра талии.
                    LegLength = LINELENGTH(FCenterLegHem, FSideWaistEnd)
                    Call LinePt(FCenterLegHem, FSideWaistEnd, LegLength, dAngle, FSideWaistEnd)
                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(DartPt2, FCenterLegHem)
                    Call AddLineBP(FCenterLegHem, FSideWaistEnd)
                    FilledRectangleMarking(DartPt2)

                Else
                    ' X is still DartPt2.X from above, so the fan starts at the dart point.
                    FCenterLegHem.Y = DartPt2.Y

                    ' Вычисляем расклешение низа от переднего центра талии.
                    LegLength = LINELENGTH(FCenterLegHem, FSideWaistEnd)
                    Call LinePt(FCenterLegHem, FSideWaistEnd, LegLength, dAngle, FSideWaistEnd)
                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(FCenterLegHem, FSideWaistEnd)
                    FilledRectangleMarking(DartPt2)
                End If

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                ' *** Flare is BELOW Hip level ***************

                Select Case udtStyle.LWaist
                    Case 3
                        Select Case udtStyle.LClosure
                            Case 21 : DrawMarkings(FSideWaist, FSideHip)
                            Case Else : Call AddLineBP(FSideWaist, FSideHip)
                        End Select
                    Case Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25

                        Call AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select

                ' Flare below the hip: the flare start sits FlareDepth − HipDepth past the hip
                ' toward FSideHem; with FlareDepth 12 and HipDepth 8 that is 4 beyond the hip.
                Call Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideFrontLegHem)
                Call AddLineBP(FSideHip, SideFrontLegHem)

                dpP1.X = SideFrontLegHem.X
                dpP1.Y = FSideWaistEnd.Y

                ' Определяем угол расклешения в зависимости от величины hemflare
                dAngle = INCHtoRAD(SideFrontLegHem, dpP1, udtSetting.HemFlare / 5)

                ' Вычисляем расклешение низа от переднего центра талии.
                LegLength = LINELENGTH(SideFrontLegHem, dpP1)

                Call LinePt(SideFrontLegHem, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(SideFrontLegHem, FSideHem)  ' Проводим линию внизу бока

                Call AddLineBP(LDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                FCenterLegHem.X = DartPt2.X
                ' The dart-side edge drops vertically to the same level as the side flare start,
                ' then fans.
                FCenterLegHem.Y = SideFrontLegHem.Y

                Call AddLineBP(DartPt2, FCenterLegHem)

                LegLength = LINELENGTH(FCenterLegHem, FSideWaistEnd)
                Call LinePt(FCenterLegHem, FSideWaistEnd, LegLength, dAngle, FSideWaistEnd)
                Call AddLineBP(FCenterLegHem, FSideWaistEnd)

            End If


            ' Keeps the side front's flare point before FCenterLegHem is overwritten for the gore;
            ' it is passed to the final hemline routine.
            FPanelLegHem.X = FCenterLegHem.X
            FPanelLegHem.Y = FCenterLegHem.Y

            Call AddLineBP(LDart2, FSideWaist) ' Проводим линию за вытачкой до бока
            ' Resets gdFWaistLength to the side front's waist; the gore and centre panel waists
            ' are added later, so this assignment must come first.
            gdFWaistLength = LINELENGTH(LDart2, FSideWaist)

            ' Кройка
            dpP0.X = LDart2.X - 2
            ' Grainline runs 2 to the left of the dart leg, from 2 off the waist Y to 2 off the
            ' side hem Y.
            dpP0.Y = LDart2.Y - 2
            dpP1.X = LDart2.X - 2
            dpP1.Y = FSideHem.Y + 2
            ' Рисуем нитевину
            Call DrawGrainline(dpP0, dpP1)

            dpP1.X = FSideWaistEnd.X - 3
            ' Middle point for measuring the hem arc: 3 left of and 0.25 off the end of the
            ' dart-side edge.
            dpP1.Y = FSideWaistEnd.Y - 0.25
            ' Рисуем низ бока
            Call DrawHemline(FSideHem, FSideWaistEnd)
            ' Kept so it can be added into gdFHemline once the centre panel hem is known.
            dSideHemLength = LENGTHOFARC(FSideHem, dpP1, FSideWaistEnd)

            ' ********************
            ' Пишем название детали
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"

            ' Piece number 110 identifies this piece again in AddSeams and SeparatePieces.
            Call DrawText(dpP0, 110)

            ' Рисуем переднюю среднюю клиновую панель
            ' Рисуем панель
            Call GetLayer(iLayerNum, colLayerColor, 7)

            ' Gore section: these targets sit below DartPt1 and DartPt2 at Y = 0, one for each
            ' long edge of the gore.
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0

            FPanelHem.X = DartPt2.X
            FPanelHem.Y = 0

            ' *** Расклешёный силуэт ***			
            If udtSetting.FlareDepth = 0 Then
                ' 1) Расклешения нет
                FCenterLegHem.X = DartPt1.X
                ' With no flare depth, both gore edges fan from the dart points, and dAngle is
                ' recomputed from the second dart point.
                FCenterLegHem.Y = DartPt1.Y

                SideFrontLegHem.X = DartPt2.X
                SideFrontLegHem.Y = DartPt2.Y

                dpP1.X = DartPt2.X
                dpP1.Y = FPanelHem.Y
                ' Determine angle of flare to determine center line of flare from hemflare angle
                dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
                Call AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)

                Call AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)

                LegLength = LINELENGTH(FPanelHem, DartPt2)
                Call LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                Call AddLineBP(DartPt2, FPanelHem)

                ' Вычисляем край бока передней средней клиновой панели  
                LegLength = LINELENGTH(FCenterLegHem, SideFrontHem)
                Call LinePt(FCenterLegHem, SideFrontHem, LegLength, dAngle, SideFrontHem)

                Call AddLineBP(FCenterLegHem, SideFrontHem)

            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                ' *** 2) Large flare ***, center panel fabric is unaffected ********* 

                Call AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                Call AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)


                LegLength = LINELENGTH(DartPt1, SideFrontHem)
                Call LinePt(DartPt1, SideFrontHem, LegLength, dAngle, SideFrontHem)

                LegLength = LINELENGTH(DartPt2, FPanelHem)
                Call LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)

                Call AddLineBP(DartPt1, SideFrontHem)
                Call AddLineBP(DartPt2, FPanelHem)
            Else
                ' Only X is set here, so these points keep the flare level reached in the
                ' side-front section; each edge drops vertically to that level and then fans.
                FCenterLegHem.X = DartPt1.X
                SideFrontLegHem.X = DartPt2.X
                Call AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                Call AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)

                Call AddLineBP(DartPt1, FCenterLegHem)

                ' Set the center waist and hemline point the same as for the flared line from the dartpoint
                SideFrontHem.X = FCenterLegHem.X
                SideFrontHem.Y = SideFrontHem.Y

                ' Вычисляем край бока передней средней панели  
                LegLength = LINELENGTH(FCenterLegHem, SideFrontHem)
                Call LinePt(FCenterLegHem, SideFrontHem, LegLength, dAngle, SideFrontHem)

                Call AddLineBP(FCenterLegHem, SideFrontHem)
                Call AddLineBP(DartPt2, SideFrontLegHem)
                FPanelHem.X = SideFrontLegHem.X

                ' Вычисляем край центральной передней панели внизу
                LegLength = LINELENGTH(SideFrontLegHem, FPanelHem)
                Call LinePt(SideFrontLegHem, FPanelHem, LegLength, -dAngle, FPanelHem)

                Call AddLineBP(SideFrontLegHem, FPanelHem)
            End If

            ' Gore waist between the first dart's left leg and the second dart's right leg, added
            ' to the running waist length.
            Call AddLineBP(LDart1, RDart2)   ' Проводим переднюю центральную линию панели
            gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, RDart2)

            ' Кройка
            dpP0.X = LDart1.X - 1
            dpP0.Y = LDart1.Y - 2

            dpP1.X = LDart1.X - 1
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1) ' Draw the grainline

            ' Рисуем передний низ центральной панели ***********
            dpP1.X = FPanelHem.X + 1
            ' Middle point for the gore hem arc, 1 right of and 0.125 off FPanelHem.
            dpP1.Y = FPanelHem.Y - 0.125
            Call DrawHemline(FPanelHem, SideFrontHem)
            ' Gore hem length, added into the total front hemline below.
            dCenterHemLength = LENGTHOFARC(FPanelHem, dpP1, SideFrontHem)

            ' *****************************************
            ' Пишем название детали
            dpP0.X = RDart2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Center Front"
            Call DrawText(dpP0, 109)

            ' Рисуем отдельную переднюю панель
            Call GetLayer(iLayerNum, colLayerColor, 1)
            ' Centre front panel waist, from the centre front to the first dart's right leg,
            ' completes gdFWaistLength.
            Call AddLineBP(CfWaistPt, RDart1)   ' Проводим линию за вытачкой до бока
            gdFWaistLength = gdFWaistLength + LINELENGTH(CfWaistPt, RDart1)

            ' Same three cases as the gore, and they reuse whatever dAngle the gore section left.
            If udtSetting.FlareDepth = 0 Then
                Call AddLineBP(RDart1, DartPt1)

                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y

                ' Вычисляем край центральной панели внизу
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                Call LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)

                Call AddLineBP(DartPt1, FCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                ' *** A large flare which crosses center front dart *********
                Call AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y

                ' Вычисляем край центральной панели внизу
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                Call LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(DartPt1, FCenterHem)

            Else
                Call AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                ' FCenterLegHem still lies under DartPt1 at the flare level set earlier, so the
                ' edge drops vertically and then fans toward the hem.
                Call AddLineBP(DartPt1, FCenterLegHem)
                FCenterHem.X = FCenterLegHem.X
                FCenterHem.Y = FCenterHem.Y

                ' Вычисляем край центральной панели внизу
                LegLength = LINELENGTH(FCenterLegHem, FCenterHem)
                Call LinePt(FCenterLegHem, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(FCenterLegHem, FCenterHem)
            End If

            dpP1.X = CfHemPt.X - 3
            dpP1.Y = CfHemPt.Y
            ' Рисуем центральный передний низ  **************************
            Call DrawHemline(CfHemPt, FCenterHem)

            ' Total front hem = centre panel arc + side front arc + gore arc + gdFHemlineExt.
            gdFHemline = LENGTHOFARC(CfHemPt, dpP1, FCenterHem) + dSideHemLength + dCenterHemLength + gdFHemlineExt

            ' *********************
            ' Пишем название детали
            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            ' The centre panel label uses DrawStyleText, while the other two pieces use DrawText.
            Call DrawStyleText(dpP0, 108)

            ' The curved hemline for all the gored pieces is drawn only when seam allowances are
            ' on.
            If udtSetting.SeamAll > 0 Then
                ' ****************************
                ' Рисуем искривлённую юбку
                ' ****************************
                Call DrawFlaredPrincessPanelFrontHemline(CfHemPt, DartPt1, DartPt1, SideFrontLegHem, FPanelLegHem, FCenterHem, SideFrontHem, FSideHem, FPanelHem, FSideWaistEnd)
            End If

            ' ********************
            ' ******* Делаем линии разметки
            If udtSetting.SeamAll > 0 Then
                ' Adds seams to pieces 108, 109 and 110 with their own colours; the numbers must
                ' match those given to the text routines.
                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
                Call AddSeams(110, colLSSFront, True)
            End If
            ' *****************************************
            ' Раскладываем детали
            Call GetSeparatePiecesFrontOffset(dpP0)

            ' The gore is moved to the offset GetSeparatePiecesFrontOffset returns; the side front
            ' goes 5 further left at Y = 0, and piece 108 stays in place.
            Call SeparatePieces(109, dpP0)   ' Переднебоковая клинь панель

            dpP0.X = dpP0.X - 5
            dpP0.Y = 0

            Call SeparatePieces(110, dpP0)   ' Передний бок

        Catch ex As Exception
            ' The method's own name goes to GeneralError to identify where the failure happened.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
End Module
