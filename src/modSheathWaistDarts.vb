''' <summary>
''' All dart geometry lives in these module fields, and every routine here shares them. Each entry
''' routine refills what it reads, and the pleat and peplum routines it hands off to overwrite the
''' same fields. No routine can count on values left by an earlier call. Results also go to globals
''' declared outside this module: gbFDartHemInt, gbBDartHemInt, gdpRightDartInt1/2,
''' gdpLeftDartInt1/2, gdFStWaistLen and gdpEmpireFRDart. In the sheath routines the waist is at Y 0
''' and the hip at -HipDepth, so Y falls toward the hem.
''' </summary>
Module modSheathWaistDarts

    ''' <summary>
    ''' The five lengths below are passed together to GetSkirtFinLength by each sheath entry routine
    ''' before any of them is read. The peplum routines instead take FrontFinLength and
    ''' BackFinLength from GetDressWaistLength. HemAllowance travels in the same calls as the other
    ''' four.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' In the sheath routines this is the Y of the front hem line, which CfHem.Y copies and the hem
    ''' test compares with -LFDartLength. In the peplum routines it is the Y where front centre
    ''' lines stop, and in the dresses routine it is the waist line itself.
    ''' </summary>
    Private FrontFinLength As Double
    ''' <summary>
    ''' Y of the back hem line in the sheath routines, copied into CbHem.Y. In the peplum routines
    ''' it is both the waist height and the lower end of each back centre line.
    ''' </summary>
    Private BackFinLength As Double
    ''' <summary>
    ''' Y of FSideHem, the side end of the front hem line that clipped front darts are intersected
    ''' with.
    ''' </summary>
    Private SideFrontFinLength As Double
    ''' <summary>
    ''' Y of BSideHem, the side end of the back hem line CbHem–BSideHem.
    ''' </summary>
    Private SideBackFinLength As Double

    ''' <summary>
    ''' These four points define the two hem lines: CfHem–FSideHem on the front and CbHem–BSideHem
    ''' on the back. FindInt and the HemInt routines intersect dart legs with these lines. CfHem.X
    ''' is set to 0 and CbHem.X to -gdBodyWidth wherever they are filled.
    ''' </summary>
    Private FSideHem, BSideHem, CbHem, CfHem As Point2d
    ''' <summary>
    ''' Both are set per body side in the front routines. SheathFrontDartsForWaist passes both to
    ''' CalcFrontDartHemInt, and the dresses routine passes FSideHip from here alongside its own
    ''' FSideWaist parameter.
    ''' </summary>
    Private FSideWaist, FSideHip As Point2d
    ''' <summary>
    ''' Only their Y fields are used here, as arguments to GetEmpireFinLength. The jumpsuit routines
    ''' take parameters with these same names, which hide the fields inside those routines.
    ''' </summary>
    Private CfWaistPt, CbWaistPt As Point2d

    ''' <summary>
    ''' Scratch points rebuilt just before each use, mostly as the top and bottom of a centre line
    ''' straight below an apex. No step should rely on what an earlier step left in them.
    ''' </summary>
    Private dpP0, dpP1 As Point2d

    ''' <summary>
    ''' Filled by GetWaist and GetHip and fed to the width functions, where the excess is hip less
    ''' 0.75 less waist. Each routine reads both pairs but uses only the front or the back pair.
    ''' </summary>
    Private FWaist, BWaist As Double
    Private FHip, BHip As Double
    ''' <summary>
    ''' Passed to BustCupAdjustment for adult female bodies. The only place in this module that
    ''' reads it is the DartPivot height in SheathFrontDartsForWaist, which zeroes it first.
    ''' </summary>
    Private BustAdj As Double
    ''' <summary>
    ''' Holds a distance from a pivot so that LinePt can re-place a point at that same distance
    ''' after a turn. The dresses routine also uses it for the centre-front-to-right-leg part of the
    ''' waist length.
    ''' </summary>
    Private LegLength As Double

    ''' <summary>
    ''' Width of the dart being drawn. The four width functions write these fields directly as well
    ''' as returning them, so calling a second width function replaces the first result.
    ''' </summary>
    Private FWDart, BWDart As Double
    ''' <summary>
    ''' Corners of the seam-allowance outline in SheathFrontDartsForWaist, each found by FindInt
    ''' where two offset lines cross.
    ''' </summary>
    Private Int2, Int3, Int4 As Point2d
    ''' <summary>
    ''' The two waist ends of the dart currently being drawn, plus a helper point. WaistDartCenter
    ''' serves as the waist midpoint, the hem-centre end or the dart end point, depending on the
    ''' routine. Left and right do not always mean smaller and larger X: on back body side 1 the
    ''' first dart has them swapped.
    ''' </summary>
    Private WaistLeftDart, WaistRightDart, WaistDartCenter As Point2d
    ''' <summary>
    ''' Read back from GetFrontDartPointHemInt and GetBackDartPointHemInt. When the flag comes back
    ''' True, the lower dart point is put 0.5 above it.
    ''' </summary>
    Private FDartPt, BDartPt As Point2d

    ''' <summary>
    ''' Upper apex and lower dart point for front and back, refilled by GetFrontDartPoint and
    ''' GetBackDartPoint. The extra-dart steps move them in place, so after those steps they
    ''' describe the last dart drawn, not the first.
    ''' </summary>
    Private FLDartPoint, FUDartPoint, BLDartPoint, BUDartPoint As Point2d

    ''' <summary>
    ''' Seam-allowance offset line ends in SheathFrontDartsForWaist: P0–P1 right upper, P2–P3 left
    ''' upper, P4–P5 right lower and P6–P7 left lower. In one branch P0–P1 is reused for the hem
    ''' line.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P5, P6, P7 As Point2d

    ''' <summary>
    ''' Front torso darts for sheath-type pieces. The first dart is built around FUDartPoint and is
    ''' FWDart wide at the waist. Up to three extra darts follow: before each one the same module
    ''' points move sideways by dTopDist and the apex moves down by dBottomDist, so every dart
    ''' starts from what the previous step left. Whether a dart has a lower half, and whether that
    ''' half ends on the hem, is decided once from the garment type, ULength and the hem test, and
    ''' then reused for every dart.
    ''' </summary>
    Sub SheathFrontWaistDarts()

        ' bAddWidth starts False, so only the cases below can switch the lower half on. dLeftRaise
        ' has no initialiser and starts at 0 on each call, as a Double local does.
        Dim bAddWidth As Boolean = False
        Dim dLeftRaise As Double

        ' Pleats replace darts entirely, and the pleat routine does its own set-up.
        If udtStyle.FWaistPleats = True Then
            SheathFrontWaistPleats()
            Exit Sub
        End If

        ' The flag is cleared on every call, so a value left from another piece cannot decide
        ' clipping here. Only the hem tests below set it.
        gbFDartHemInt = False

        ' bAddWidth decides whether the dart continues below the waist. dLeftRaise sets the height
        ' of the dart's waist ends. Wrap sheaths get only the upper half. Garment types with no
        ' case here keep both at their initial False and 0.
        Select Case giGarmentType
            Case eGarmentType.Sheath
                If udtStyle.StyleName = "Wrap" Then
                    bAddWidth = False
                    dLeftRaise = 0
                Else
                    bAddWidth = True
                    dLeftRaise = 0
                End If
            Case eGarmentType.Dress_Shirt, eGarmentType.Swim_Suit, eGarmentType.Corset
                bAddWidth = True
                dLeftRaise = 0
            Case eGarmentType.Pants
                ' Full length (4) and hip huggers (0) are the pants lengths that get the lower
                ' half. Lengths 1 and 2 move the waist ends to -Blousing or -RaiseWaist. Any other
                ' length gets neither the lower half nor a raise.
                If udtStyle.ULength = 4 Then bAddWidth = True
                Select Case udtStyle.ULength
                    Case 1
                        dLeftRaise = -udtSetting.Blousing
                    Case 2 'Empire
                        dLeftRaise = -udtSetting.RaiseWaist
                    Case 4 'Full
                        dLeftRaise = 0
                    Case 0
                        bAddWidth = True  'Hip Huggers
                        dLeftRaise = 0 'Hip Huggers
                End Select
            Case eGarmentType.Post_Modern_Fashion
                If udtStyle.ULength = 0 Then bAddWidth = True  'Hip Huggers
                Select Case udtStyle.ULength
                    Case 1      'Twenties
                        dLeftRaise = -udtSetting.Blousing
                    Case 2
                        dLeftRaise = -udtSetting.RaiseWaist
                    Case Else
                        dLeftRaise = 0
                End Select
        End Select

        ' The lengths must be read before FSideWaist, FSideHem and CfHem are set below, because
        ' all three take their Y from them. Calling it here also replaces whatever a pleat, peplum
        ' or earlier sheath call left in these fields.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        ' The apex and lower point are read fresh on every call. The extra-dart steps further down
        ' move both in place, so without this line a second call would start from the last dart of
        ' the first call.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' Both pairs come back, but only the front pair goes on to GetFrontDartWidth and the side
        ' points.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' BustAdj is filled only for adult female bodies. For other body types it keeps whatever
        ' an earlier call left in the module field.
        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If

        ' The side waist sits 0.75 inside the hip line. That 0.75 is the same take-in
        ' GetFrontDartWidth subtracts from the excess. Body side 1 mirrors the points to positive
        ' X.
        Select Case giFBodySide
            Case 0
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = FrontFinLength
                ' FSideHip sits at the full FHip, HipDepth below Y 0, while FSideWaist takes its Y
                ' from FrontFinLength rather than 0.
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            Case 1
                FSideWaist.X = FHip + 0.75
                FSideWaist.Y = FrontFinLength
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select

        ' The Dress Shirt style uses a fixed 0.5 dart, whatever the measurements.
        Select Case udtStyle.StyleName
            Case "Dress Shirt"
                FWDart = 0.5
            Case Else
                ' GetFrontDartWidth splits the front excess by NumFTorsoDarts and halves it for
                ' WaistFit 2. It writes FWDart itself as well, so this assignment stores the value
                ' the function has just written.
                FWDart = GetFrontDartWidth(FWaist, FHip)
        End Select

        ' A dart narrower than 0.125 stops the routine, so no extra torso darts are drawn either.
        If FWDart < 0.125 Then Exit Sub

        ' FSideHem.X is -FHip on both body sides, so the hem line CfHem–FSideHem runs from X 0
        ' toward negative X. Its Y is the side fin length, so the line slopes whenever that
        ' differs from FrontFinLength.
        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength

        ' CfHem is the centre-front end of the hem line. Its Y is also the height given to every
        ' placeholder hem end and to WaistDartCenter below, and it is the value the hem test
        ' compares with -LFDartLength.
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' The first dart's waist ends sit FWDart / 2 either side of the apex X. Example on body
        ' side 0: apex X -3 and FWDart 1 give ends at -3.5 and -2.5, a midpoint of -3, and
        ' placeholder hem ends at -2.75 (right) and -3.25 (left). Code 3 and all other codes
        ' produce the same points; code 3 only sets the waist Y a second time in its side-0
        ' branch.
        Select Case udtStyle.FDarts
            Case 3
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                        WaistLeftDart.Y = dLeftRaise
                        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
                        WaistRightDart.Y = dLeftRaise
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        ' These are placeholder hem ends 0.25 either side of the dart centre. The
                        ' clipped branch below recomputes them from the hem line; they stay as set
                        ' here only when that branch does not run.
                        gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
                    ' On body side 1, WaistLeftDart still gets the smaller X. Only the placeholder
                    ' hem ends swap their offsets, so gdpRightDartInt1 lands 0.25 below the
                    ' midpoint X and gdpLeftDartInt1 0.25 above it.
                    Case 1
                        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
                End Select
                ' The raise moves both waist ends together, so the dart keeps its width. Example:
                ' pants length 1 with Blousing 1.5 puts both ends at Y -1.5, while the apex stays
                ' where GetFrontDartPoint put it.
                WaistLeftDart.Y = dLeftRaise
                WaistRightDart.Y = dLeftRaise
            Case Else
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
                    Case 1
                        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
                End Select
                WaistLeftDart.Y = dLeftRaise
                WaistRightDart.Y = dLeftRaise
        End Select
        ' From here WaistDartCenter keeps the midpoint X but its Y drops to the hem, so it becomes
        ' the centre-line end for a clipped dart. Both Int1 placeholders get the same hem Y.
        gdpRightDartInt1.Y = CfHem.Y
        gdpLeftDartInt1.Y = CfHem.Y
        WaistDartCenter.Y = CfHem.Y

        ' Full-length pants only. Waist styles with no case below leave the flag False, so their
        ' lower legs run all the way to FLDartPoint.
        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
            Select Case udtStyle.FWaistStyle
                Case 1
                    ' If the hem is higher than -LFDartLength, the lower dart point is pulled up
                    ' to 0.5 above CfHem.Y and the flag records that the dart meets the hem.
                    If CfHem.Y > -udtSetting.LFDartLength Then
                        ' Example: CfHem.Y -4 and LFDartLength 5 give -4 > -5, so the lower point
                        ' moves to Y -3.5, half a unit inside the hem, and the flag is set. With
                        ' CfHem.Y -6 the test fails and FLDartPoint keeps its GetFrontDartPoint
                        ' value.
                        FLDartPoint.Y = CfHem.Y + 0.5
                        gbFDartHemInt = True
                    End If
                Case 2, 3
                    ' The flag was cleared at the top of this routine, so it is True here only if
                    ' GetFrontDartPointHemInt set it. The lower point then stops 0.5 above
                    ' FDartPt.
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
                    ' FDartPt is read only when the flag is True. A stale FDartPt from an earlier
                    ' call therefore cannot move the lower point while the flag stays False.
                    If gbFDartHemInt = True Then
                        FLDartPoint.Y = FDartPt.Y + 0.5
                    End If
            End Select
        Else
            ' Post-modern styles never clip at the hem; the others clip when the hem lies above
            ' -LFDartLength. When bAddWidth is False the flag keeps the False set at the top and
            ' no lower legs are drawn.
            If bAddWidth = True Then
                ' Post-modern styles reach this test only with ULength 0, the one post-modern case
                ' that sets bAddWidth. Example for the other types: CfHem.Y -6 and LFDartLength 5
                ' give -6 > -5, which is False, so the lower half runs unclipped to FLDartPoint.
                If giGarmentType = eGarmentType.Post_Modern_Fashion Then
                    gbFDartHemInt = False
                Else
                    If CfHem.Y > -udtSetting.LFDartLength Then
                        gbFDartHemInt = True
                    Else
                        gbFDartHemInt = False
                    End If
                End If
            End If
        End If

        Select Case udtStyle.FDarts
            ' These style codes suppress only the first dart; the extra torso darts further down
            ' are still drawn.
            Case 8, 9, 12, 13 'Dart Ends

            Case Else
                ' Every code except the dart-end codes gets this upper half: two legs from the
                ' apex to the waist ends, then a third line from the apex straight up to waist
                ' height. The lower half below reuses the same waist ends, so an unclipped dart
                ' reads as one diamond.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                ' dpP1 takes the apex X but WaistRightDart.Y, so the centre line stays vertical
                ' and still reaches the waist when dLeftRaise is not 0.
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                ' The lower half is drawn only when bAddWidth is True, in one of three shapes.
                ' Full-length pants converge on the raised FLDartPoint. Other clipped darts end
                ' where each leg meets the line CfHem–FSideHem. Unclipped darts run to FLDartPoint
                ' with a centre line.
                If bAddWidth = True Then
                    If gbFDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            ' Full-length pants converge on FLDartPoint. The hem test above has
                            ' already pulled that point 0.5 inside the hem or above FDartPt, so no
                            ' intersection is needed here.
                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            ' This centre line goes through DrawDartLeg, not DrawDartCenter. It
                            ' runs along the apex X from waist height down to the lower point's
                            ' height.
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' FindInt intersects each leg, taken as the line from its waist end
                            ' toward FLDartPoint, with the hem line CfHem–FSideHem. It writes each
                            ' crossing into the global hem ends, replacing the 0.25 placeholders,
                            ' and these are the values the rest of the program sees for the first
                            ' dart.
                            FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                            ' Both hem ends are forced to the right leg's height. The centre line
                            ' drawn next, which goes down to gdpRightDartInt1.Y, then ends level
                            ' with both legs.
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y
                            ' The clipped centre line also uses DrawDartLeg, and it stops at
                            ' gdpRightDartInt1.Y, the shared hem height set just above.
                            DrawDartLeg(dpP0, dpP1)
                        End If
                    Else
                        ' Unclipped lower legs meet at FLDartPoint as GetFrontDartPoint gave it.
                        ' Here the centre line goes through DrawDartCenter, from waist height at
                        ' the apex X down to FLDartPoint, unlike the two clipped shapes.
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP0.X = FUDartPoint.X
                        dpP0.Y = WaistRightDart.Y
                        DrawDartCenter(dpP0, FLDartPoint)
                    End If
                End If

        End Select

        ' With these codes, on pants and post-modern styles that are not full length, everything
        ' drawn from here until the reset at the end is drawn under layer 102 and colUSFront. Code
        ' 13 skips the first dart above but does not switch the layer.
        If giGarmentType = eGarmentType.Post_Modern_Fashion Or giGarmentType = eGarmentType.Pants Then
            If udtStyle.ULength <> 4 Then
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select
            End If
        End If

        ' dTopDist moves each extra dart along the waist. dBottomDist lowers its apex and, while
        ' the dart stays clear of the hem, raises its lower point. Counts other than 2 to 4 leave
        ' both at 0 and match none of the blocks below, so only the first dart is drawn.
        Dim dTopDist, dBottomDist As Double

        ' The spacing pair is chosen once and used for every extra dart. Example: three darts give
        ' dTopDist 1.75 and dBottomDist 0.75, so each extra dart is 1.75 further along the waist
        ' than the last.
        Select Case udtStyle.NumFTorsoDarts
            Case 2
                dTopDist = 2.25
                dBottomDist = 1
            Case 3
                dTopDist = 1.75
                dBottomDist = 0.75
            Case 4
                dTopDist = 1.25
                dBottomDist = 0.5
        End Select

        ' This step is applied before each extra dart, so the drop accumulates. Example with three
        ' darts: the apexes sit 0.75 and then 1.5 below the first. The lower point is not raised
        ' while the dart is clipped, because the hem then fixes its end.
        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        ' Example of the lower point rising while unclipped: with FLDartPoint.Y -7 and two darts,
        ' the second dart's lower point is at -6, one unit closer to the waist. With a count
        ' outside 2 to 4 dBottomDist is 0, and both lines change nothing.
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + dBottomDist

        ' The three blocks that follow are nested by count: 2 to 4 enter this one, 3 and 4 the
        ' next, and only 4 the last. NumFTorsoDarts 4 therefore gives the first dart plus three
        ' extra, each built from what the block before it left.
        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                Select Case giFBodySide
                    Case 0
                        ' Here the whole dart moves by dTopDist, so on the front dTopDist is the
                        ' centre-to-centre spacing. Example: FWDart 1 and two darts give centres
                        ' 2.25 apart, with 1.25 of plain waist between them. Body side 0 steps
                        ' toward negative X.
                        WaistLeftDart.X = WaistLeftDart.X - dTopDist
                        WaistRightDart.X = WaistRightDart.X - dTopDist
                        FUDartPoint.X = FUDartPoint.X - dTopDist
                        ' The lower point follows the moved apex in X but keeps its own Y, which
                        ' the step above has already adjusted.
                        FLDartPoint.X = FUDartPoint.X
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        ' Extra darts that reach the hem end 0.5 wide, 0.25 either side of their
                        ' waist centre, at CfHem.Y. Unlike the first dart, they are not
                        ' intersected with the CfHem–FSideHem line.
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dTopDist
                        WaistRightDart.X = WaistRightDart.X + dTopDist
                        ' On body side 1 the apex X is rebuilt from FLDartPoint.X, and both end up
                        ' with the same X, so from this dart on the apex and lower point line up
                        ' vertically. Side 1 steps toward positive X.
                        FUDartPoint.X = FLDartPoint.X + dTopDist
                        FLDartPoint.X = FLDartPoint.X + dTopDist
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                End Select

                ' The extra dart's upper half is built like the first dart's: two legs from the
                ' moved apex to the moved waist ends, and a vertical line up to waist height.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                ' The same three lower shapes are used as for the first dart. The one difference
                ' is that clipped darts end at the fixed 0.5-wide hem ends set above, instead of
                ' meeting the hem line.
                If bAddWidth = True Then
                    If gbFDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Clipped extra darts end at their fixed hem ends. The centre line
                            ' runs through DrawDartCenter from waist height to WaistDartCenter,
                            ' which the placement block set to the midpoint X at CfHem.Y.
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y
                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else
                        ' Unclipped extra darts reuse the three-line lower shape. Their legs end
                        ' at the lower point that the step above raised by dBottomDist.
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y
                        DrawDartCenter(dpP1, FLDartPoint)
                    End If
                End If

            Case Else

        End Select

        ' This step runs for every count, including 2, where no dart follows it. The fields then
        ' simply end one step further along.
        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + dBottomDist

        ' Only counts 3 and 4 reach the third dart. It moves by dTopDist again from where the
        ' second dart left the waist ends.
        Select Case udtStyle.NumFTorsoDarts
            Case 3, 4
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dTopDist
                        WaistRightDart.X = WaistRightDart.X - dTopDist
                        ' After the first extra dart, FLDartPoint.X equals FUDartPoint.X. Taking
                        ' the apex X from FLDartPoint.X here therefore still moves it by exactly
                        ' dTopDist.
                        FUDartPoint.X = FLDartPoint.X - dTopDist
                        FLDartPoint.X = FUDartPoint.X
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dTopDist
                        WaistRightDart.X = WaistRightDart.X + dTopDist
                        FUDartPoint.X = FLDartPoint.X + dTopDist
                        FLDartPoint.X = FLDartPoint.X + dTopDist
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                End Select

                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bAddWidth = True Then
                    ' The flag was fixed before the first dart was drawn, so every extra dart
                    ' takes the same lower shape as the first; only the hem ends differ.
                    If gbFDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y
                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y
                        DrawDartCenter(dpP1, FLDartPoint)
                    End If
                End If

            Case Else

        End Select

        ' With four darts the last apex ends up three steps down, 1.5 below the first with the 0.5
        ' step.
        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + dBottomDist

        ' Only NumFTorsoDarts 4 reaches this fourth dart. Example on body side 0: its centre lies
        ' three steps of 1.25, that is 3.75, toward negative X from the first dart's centre.
        Select Case udtStyle.NumFTorsoDarts
            Case 4
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dTopDist
                        WaistRightDart.X = WaistRightDart.X - dTopDist
                        FUDartPoint.X = FLDartPoint.X - dTopDist
                        FLDartPoint.X = FUDartPoint.X
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dTopDist
                        WaistRightDart.X = WaistRightDart.X + dTopDist
                        FUDartPoint.X = FLDartPoint.X + dTopDist
                        FLDartPoint.X = FLDartPoint.X + dTopDist
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                End Select

                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bAddWidth = True Then
                    If gbFDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y
                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y
                        DrawDartCenter(dpP1, FLDartPoint)
                    End If
                End If

            Case Else

        End Select
        ' The front layer and colour are set here at the end. The early exit on a narrow dart
        ' returns before this line, but by then nothing in this routine has changed the layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Back torso darts for sheath-type pieces, built like the front darts but from
    ''' GetBackDartPoint, BWaist (plus 1 for a shaped centre back) and the back hem line
    ''' CbHem–BSideHem. Extra back darts are placed by gap from the previous right end, not by
    ''' centre spacing. Pleats hand off to SheathBackWaistPleats, and any call that passes the width
    ''' test ends on layer 104 and colUBack.
    ''' </summary>
    Sub SheathBackWaistDarts()

        Dim dTopDist As Double
        Dim bAddWidth As Boolean = False
        Dim dRightRaise As Double
        Dim dBottomDist As Double
        Dim dFillmentSpace As Double

        If udtStyle.BWaistPleats Then
            SheathBackWaistPleats()
            Exit Sub
        End If

        ' Cleared before the type switch, so only the hem tests further down can leave it True for
        ' this back piece. The front routines keep their own flag.
        gbBDartHemInt = False
        Select Case giGarmentType
            ' All four garment types here get the lower half and no raise. Unlike the front, a
            ' Wrap sheath is not treated differently.
            Case eGarmentType.Sheath, eGarmentType.Dress_Shirt, eGarmentType.Swim_Suit, eGarmentType.Corset
                bAddWidth = True
                dRightRaise = 0
            Case eGarmentType.Pants
                ' Pants get the lower half only at full length 4 or hip-hugger length 0. Lengths 1
                ' and 2 move the waist ends to -Blousing or -RaiseWaist, the same table as the
                ' front.
                If udtStyle.ULength = 4 Then bAddWidth = True
                Select Case udtStyle.ULength
                    Case 1 'Twenties
                        dRightRaise = -udtSetting.Blousing
                    Case 2 'Empire
                        dRightRaise = -udtSetting.RaiseWaist
                    Case 4 'Full
                        dRightRaise = 0
                    Case 0
                        bAddWidth = True  'Hip Huggers
                        dRightRaise = 0 'Hip Huggers
                End Select
            Case eGarmentType.Post_Modern_Fashion
                If udtStyle.ULength = 0 Then bAddWidth = True  'Hip Huggers
                Select Case udtStyle.ULength
                    Case 1      'Twenties
                        dRightRaise = -udtSetting.Blousing
                    Case 2
                        dRightRaise = -udtSetting.RaiseWaist
                    Case Else
                        dRightRaise = 0
                End Select
        End Select
        dFillmentSpace = (udtMeas.Cf / 3) * 2
        ' GetSkirtFinLength supplies BackFinLength and SideBackFinLength, which become the Y of
        ' CbHem and BSideHem below.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetEmpireFinLength(CfWaistPt.Y, CbWaistPt.Y)
        ' The back apex and lower point are read fresh here because the extra-dart steps below
        ' move them in place.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' A shaped centre back adds 1 to the back waist, which narrows each back dart by 1 /
        ' NumBTorsoDarts before any WaistFit halving. Example: with two darts, each is 0.5
        ' narrower.
        If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1

        Select Case udtStyle.StyleName
            Case "Dress Shirt"
                BWDart = 0.5
            Case Else
                ' Example: BHip 9 and BWaist 6.25 with a shaped back (giving 7.25) and two darts
                ' give (9 - 0.75 - 7.25) / 2 = 0.5. WaistFit 2 would halve that to 0.25.
                BWDart = GetBackDartWidth(BWaist, BHip)
        End Select

        ' A width under 0.125 returns before any point is placed or drawn and before any layer
        ' switch, so the layer and colour stay as they were.
        If BWDart < 0.125 Then Exit Sub

        ' Centre back is at -gdBodyWidth, with the side BHip to the right of it. Example:
        ' gdBodyWidth 20 and BHip 9 put the centre back hem at X -20 and the side hem at X -11.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = SideBackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' Body side 1 swaps which waist end is called left and which right. The hem placeholders
        ' swap their 0.25 offsets to match, so each stays under its own waist end.
        Select Case giBBodySide
            Case 0
                ' Example on body side 0: apex X -12 and BWDart 1 give waist ends at -12.5 and
                ' -11.5, a midpoint of -12, and hem placeholders at -11.75 (right) and -12.25
                ' (left), all at CbHem.Y.
                WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
                WaistLeftDart.Y = dRightRaise
                WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
                WaistRightDart.Y = dRightRaise
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y
            Case 1
                ' Body side 1 puts WaistLeftDart on the larger X. The extra-dart blocks below
                ' rebuild both ends so that WaistLeftDart has the smaller X again.
                WaistLeftDart.X = BUDartPoint.X + (BWDart / 2)
                WaistLeftDart.Y = dRightRaise
                WaistRightDart.X = BUDartPoint.X - (BWDart / 2)
                WaistRightDart.Y = dRightRaise
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y
        End Select

        ' Full-length back pants use BWaistStyle and LBDartLength. GetBackDartPointHemInt is given
        ' WaistLeftDart, where the front routine passes WaistRightDart.
        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
            Select Case udtStyle.BWaistStyle
                Case 1
                    If CbHem.Y > -udtSetting.LBDartLength Then
                        BLDartPoint.Y = CbHem.Y + 0.5
                        gbBDartHemInt = True
                    End If
                Case 2, 3
                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPt)
                    If gbBDartHemInt = True Then
                        BLDartPoint.Y = BDartPt.Y + 0.5
                    End If
            End Select
        Else
            ' Outside full-length pants, the back hem test matches the front: post-modern styles
            ' never clip, and the other types clip when CbHem.Y is above -LBDartLength. Example:
            ' CbHem.Y -4 and LBDartLength 6 give -4 > -6, so the dart is clipped.
            If bAddWidth = True Then
                If giGarmentType = eGarmentType.Post_Modern_Fashion Then
                    gbBDartHemInt = False
                Else
                    If CbHem.Y > -udtSetting.LBDartLength Then
                        gbBDartHemInt = True
                    Else
                        gbBDartHemInt = False
                    End If
                End If
            End If
        End If

        ' Back style codes 5 to 8 skip the first dart only; the extra back darts are still drawn.
        Select Case udtStyle.BDarts
            Case 5 To 8 'Dart Ends

            Case Else
                ' Upper half of the first back dart: legs from the apex to both waist ends, then a
                ' centre line from the apex up to waist height at the apex X. That centre line
                ' goes through DrawDartCenter, where the front uses DrawDartLeg.
                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartLeg(BUDartPoint, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    ' The same three lower shapes as on the front apply here, with the back hem
                    ' line and BLDartPoint taking the place of their front counterparts.
                    If gbBDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' FindInt replaces the placeholder hem ends with the points where each
                            ' leg line, from its waist end toward BLDartPoint, crosses the back
                            ' hem line.
                            FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        End If
                    Else
                        ' Unclipped back lower half: the right leg, the centre line and the left
                        ' leg all end at BLDartPoint. Only the order of the calls differs from the
                        ' front.
                        DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)

                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                    End If
                End If
        End Select

        ' Codes 5 to 7, but not 8, switch to layer 105 and colUSBack for everything drawn until
        ' the reset at the end.
        Select Case giGarmentType
            Case eGarmentType.Post_Modern_Fashion, eGarmentType.Pants
                If udtStyle.ULength <> 4 Then
                    Select Case udtStyle.BDarts
                        Case 5 To 7
                            gActiveCAD.SetLayer(-1, 105)
                            gActiveCAD.SetColor(-1, colUSBack)
                    End Select
                End If
        End Select

        ' Back spacing is tighter than front spacing: 2, 1.5 and 1 along the waist, against 2.25,
        ' 1.75 and 1.25.
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                dTopDist = 2
                dBottomDist = 1
            Case 3
                dTopDist = 1.5
                dBottomDist = 0.75
            Case 4
                dTopDist = 1
                dBottomDist = 0.5
        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        ' Before each extra back dart the apex drops by dBottomDist and, while unclipped, the
        ' lower point rises by the same amount, as on the front. Example with two darts: the apex
        ' is 1 lower and the lower point 1 higher.
        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + dBottomDist

        ' As on the front, three nested blocks handle the second, third and fourth darts; counts 2
        ' to 4, 3 to 4 and 4 enter them.
        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4
                Select Case giBBodySide
                    Case 0
                        ' The new dart starts dTopDist past the previous dart's right waist end,
                        ' so dTopDist is the gap between back darts, not their centre spacing as
                        ' on the front. Example: BWDart 1 and two darts give 2 of plain waist,
                        ' with centres 3 apart. After this step WaistLeftDart always has the
                        ' smaller X.
                        WaistLeftDart.X = WaistRightDart.X + dTopDist
                        ' Example on body side 0: the first dart ends at -11.5, so dTopDist 2 and
                        ' BWDart 1 put the second dart from -9.5 to -8.5, with its apex and lower
                        ' point at X -9.
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y
                    Case 1
                        ' On body side 1 the new WaistRightDart.X comes out dTopDist below the
                        ' previous WaistRightDart.X. Example: a first dart from -12.5 to -11.5,
                        ' with WaistRightDart at -12.5, plus dTopDist 2 and BWDart 1 give a second
                        ' dart from -15.5 to -14.5.
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y
                End Select

                ' Upper half of the extra back dart, with the left leg drawn first. The centre
                ' line again goes through DrawDartCenter from the apex up to waist height.
                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    If gbBDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Clipped extra back darts end at the fixed 0.5-wide hem ends. The
                            ' centre line runs from waist height to their midpoint, which
                            ' LocateMid recomputes from the two ends.
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y
                            DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                        DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else

        End Select

        ' Second back step. On a clipped dart BLDartPoint.Y is left alone, because the hem, not
        ' the lower point, ends the dart.
        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 3, 4
                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y
                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y
                End Select

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    If gbBDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y
                            DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                        DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + dBottomDist

        ' Only NumBTorsoDarts 4 reaches this fourth back dart. On body side 0 it is placed
        ' dTopDist past the third dart's right end.
        Select Case udtStyle.NumBTorsoDarts
            Case 4
                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y
                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y
                End Select

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    If gbBDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y
                            DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                        DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else

        End Select

        ' Any call that gets past the width test ends here, which also undoes the layer 105 switch
        ' made for back codes 5 to 7.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
    End Sub

    ''' <summary>
    ''' Pleat form of the front sheath darts. It repeats the set-up and hem test of
    ''' SheathFrontWaistDarts, then draws each pleat as two lines that keep the pleat's full width
    ''' down to the apex height instead of meeting at a point. Extra pleats use the same dTopDist
    ''' and dBottomDist tables, and their hem ends are the first pleat's hem ends shifted sideways.
    ''' </summary>
    Sub SheathFrontWaistPleats()

        Dim bAddWidth As Boolean = False
        Dim dLeftRaise As Double
        Dim dTopDist, dBottomDist As Double
        Dim FPleatFWDart As Double
        Dim pt1 As Point2d

        ' Cleared here as well, because SheathFrontWaistDarts hands off to this routine before it
        ' clears the flag itself.
        gbFDartHemInt = False

        ' Dress_Shirt has no case here, and pants length 0 sets neither the lower half nor a
        ' raise, so both keep bAddWidth False.
        Select Case giGarmentType
            Case eGarmentType.Sheath, eGarmentType.Swim_Suit, eGarmentType.Corset
                bAddWidth = True
                dLeftRaise = 0
            Case eGarmentType.Pants
                If udtStyle.ULength = 4 Then bAddWidth = True
                Select Case udtStyle.ULength
                    Case 1
                        dLeftRaise = -udtSetting.Blousing
                    Case 2 'Empire
                        dLeftRaise = -udtSetting.RaiseWaist
                    Case 4 'Full
                        dLeftRaise = 0
                End Select
            Case eGarmentType.Post_Modern_Fashion
                If udtStyle.ULength = 0 Then bAddWidth = True  'Hip Huggers
                Select Case udtStyle.ULength
                    Case 1      'Twenties
                        dLeftRaise = -udtSetting.Blousing
                    Case 2
                        dLeftRaise = -udtSetting.RaiseWaist
                    Case Else
                        dLeftRaise = 0
                End Select
        End Select

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If

        Select Case giFBodySide
            Case 0
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = FrontFinLength
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            Case 1
                FSideWaist.X = FHip + 0.75
                FSideWaist.Y = FrontFinLength
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select

        Select Case udtStyle.StyleName
            Case "Dress Shirt"
                FWDart = 0.5
            Case Else
                FWDart = GetFrontDartWidth(FWaist, FHip)
        End Select

        If FWDart < 0.125 Then Exit Sub

        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' The waist Y is set before the X values. Both body sides then compute the same ends, with
        ' WaistLeftDart at the smaller X.
        WaistLeftDart.Y = dLeftRaise
        WaistRightDart.Y = dLeftRaise

        Select Case giFBodySide
            Case 0
                WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            Case 1
                WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        End Select

        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
            Select Case udtStyle.FWaistStyle
                Case 1
                    If CfHem.Y > -udtSetting.LFDartLength Then
                        FLDartPoint.Y = CfHem.Y + 0.5
                        gbFDartHemInt = True
                    End If
                Case 2, 3
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
                    If gbFDartHemInt = True Then
                        FLDartPoint.Y = FDartPt.Y + 0.5
                    End If
            End Select
        Else
            ' Unlike the dart routine, there is no post-modern exception here. A post-modern hip
            ' hugger, the one post-modern case with bAddWidth True, can clip. Example: CfHem.Y -4
            ' against LFDartLength 5 sets the flag.
            If bAddWidth = True Then
                If CfHem.Y > -udtSetting.LFDartLength Then
                    gbFDartHemInt = True
                Else
                    gbFDartHemInt = False
                End If
            End If
        End If

        ' The pleat width is taken once, from the first pleat's waist ends. Every extra pleat
        ' keeps that width as it moves.
        FPleatFWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)

        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13 'Dart Ends

            Case Else
                ' pt1 sits straight below each waist end, at apex X plus or minus half the width.
                ' Each side of the pleat is therefore a vertical line rather than a leg converging
                ' on the apex.
                pt1.X = FUDartPoint.X + FPleatFWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FPleatFWDart / 2
                DrawDartLeg(pt1, WaistLeftDart)

                ' The centre line runs from the apex up to waist height along the apex X, between
                ' the two pleat sides.
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bAddWidth = True Then
                    If gbFDartHemInt = True Then
                        ' Clipped full-length pants: each side continues straight down from its
                        ' waist end to FLDartPoint.Y, so the pleat keeps its waist width the whole
                        ' way. The centre line reaches the same height.
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' For other clipped pleats FindInt supplies only the hem height. The
                            ' side lines end at FLDartPoint.X plus or minus half the pleat width
                            ' on that Y, not at the crossings, which remain in the global hem ends
                            ' for the extra pleats.
                            FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            pt1.X = FLDartPoint.X + FPleatFWDart / 2
                            pt1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = FLDartPoint.X - FPleatFWDart / 2
                            pt1.Y = gdpLeftDartInt1.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        End If
                    Else
                        ' Unclipped pleats rise from FLDartPoint.Y, half the pleat width either
                        ' side of FLDartPoint.X, to the waist ends. The centre line runs from
                        ' waist height to FLDartPoint.
                        pt1.X = FLDartPoint.X + FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)
                        pt1.X = FLDartPoint.X - FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)

                        dpP0.X = FUDartPoint.X
                        dpP0.Y = WaistRightDart.Y
                        DrawDartCenter(dpP0, FLDartPoint)
                    End If
                End If

        End Select

        If giGarmentType = eGarmentType.Post_Modern_Fashion Or giGarmentType = eGarmentType.Pants Then
            If udtStyle.ULength <> 4 Then
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select
            End If
        End If

        Select Case udtStyle.NumFTorsoDarts
            Case 2
                dTopDist = 2.25
                dBottomDist = 1
            Case 3
                dTopDist = 1.75
                dBottomDist = 0.75
            Case 4
                dTopDist = 1.25
                dBottomDist = 0.5
        End Select

        ' The same cumulative step as in the dart routine: the apex moves down by dBottomDist and,
        ' while unclipped, the lower point moves up by the same amount.
        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + dBottomDist

        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dTopDist
                        WaistRightDart.X = WaistRightDart.X - dTopDist
                        FUDartPoint.X = FLDartPoint.X - dTopDist
                        FLDartPoint.X = FUDartPoint.X
                        ' Extra pleat hem ends are the first pleat's Int1 hem ends moved dTopDist
                        ' sideways, keeping their Y. In this routine those two globals are written
                        ' only in the FindInt branch above. Example: Int1 X -3.25 and -2.75 with
                        ' dTopDist 2.25 give -5.5 and -5.
                        gdpLeftDartInt2.X = gdpLeftDartInt1.X - dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt1.X - dTopDist
                        gdpLeftDartInt2.Y = gdpLeftDartInt1.Y
                        gdpRightDartInt2.Y = gdpRightDartInt1.Y
                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dTopDist
                        WaistRightDart.X = WaistRightDart.X + dTopDist
                        FUDartPoint.X = FLDartPoint.X + dTopDist
                        FLDartPoint.X = FLDartPoint.X + dTopDist
                        gdpLeftDartInt2.X = gdpLeftDartInt1.X + dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt1.X + dTopDist
                        gdpLeftDartInt2.Y = gdpLeftDartInt1.Y
                        gdpRightDartInt2.Y = gdpRightDartInt1.Y
                End Select
                ' The extra pleat's sides start at the moved apex height, half of FPleatFWDart
                ' either side, so every pleat keeps the first pleat's width.
                pt1.X = FUDartPoint.X + FPleatFWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FPleatFWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bAddWidth = True Then
                    If gbFDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Clipped extra pleats end at the shifted hem ends. Their centre line
                            ' runs from the apex itself, not from waist height, to the midpoint of
                            ' those ends.
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(FUDartPoint, WaistDartCenter)
                        End If
                    Else
                        pt1.X = FLDartPoint.X + FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)
                        pt1.X = FLDartPoint.X - FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)

                        ' Unclipped extra pleats draw their centre line from the apex down to the
                        ' lower point.
                        DrawDartCenter(FUDartPoint, FLDartPoint)
                    End If
                End If

            Case Else

        End Select

        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + dBottomDist

        Select Case udtStyle.NumFTorsoDarts
            Case 3, 4
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dTopDist
                        WaistRightDart.X = WaistRightDart.X - dTopDist
                        FUDartPoint.X = FLDartPoint.X - dTopDist
                        FLDartPoint.X = FUDartPoint.X
                        ' Each later step shifts the Int2 hem ends by another dTopDist from where
                        ' the previous pleat left them.
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X - dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt2.X - dTopDist
                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dTopDist
                        WaistRightDart.X = WaistRightDart.X + dTopDist
                        FUDartPoint.X = FLDartPoint.X + dTopDist
                        FLDartPoint.X = FLDartPoint.X + dTopDist
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X + dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt2.X + dTopDist
                End Select

                pt1.X = FUDartPoint.X + FPleatFWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FPleatFWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bAddWidth = True Then
                    If gbFDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(FUDartPoint, WaistDartCenter)
                        End If
                    Else
                        pt1.X = FLDartPoint.X + FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)
                        pt1.X = FLDartPoint.X - FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)

                        DrawDartCenter(FUDartPoint, FLDartPoint)
                    End If
                End If

            Case Else

        End Select

        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + dBottomDist
        ' Only a count of 4 reaches this fourth pleat.
        Select Case udtStyle.NumFTorsoDarts
            Case 4
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dTopDist
                        WaistRightDart.X = WaistRightDart.X - dTopDist
                        FUDartPoint.X = FLDartPoint.X - dTopDist
                        FLDartPoint.X = FUDartPoint.X
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X - dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt2.X - dTopDist
                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dTopDist
                        WaistRightDart.X = WaistRightDart.X + dTopDist
                        FUDartPoint.X = FLDartPoint.X + dTopDist
                        FLDartPoint.X = FLDartPoint.X + dTopDist
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X + dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt2.X + dTopDist
                End Select

                pt1.X = FUDartPoint.X + FPleatFWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FPleatFWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bAddWidth = True Then
                    If gbFDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(FUDartPoint, WaistDartCenter)
                        End If
                    Else
                        pt1.X = FLDartPoint.X + FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)
                        pt1.X = FLDartPoint.X - FPleatFWDart / 2
                        pt1.Y = FLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)

                        DrawDartCenter(FUDartPoint, FLDartPoint)
                    End If
                End If

            Case Else

        End Select

        ' Front layer and colour are restored here, which undoes the switch to layer 102 made for
        ' pants and post-modern codes 8, 9 and 12.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub


    ''' <summary>
    ''' Pleat form of the back sheath darts. The set-up and hem test match SheathBackWaistDarts
    ''' except that the post-modern no-clip rule and the fixed Dress Shirt width are absent. Each
    ''' pleat is drawn as two lines kept BPleatBWDart apart. Extra pleats are placed by gap from the
    ''' previous right end, and their hem ends are shifted copies of the first pleat's.
    ''' </summary>
    Sub SheathBackWaistPleats()

        Dim dTopDist, dBottomDist As Double
        Dim bAddWidth As Boolean = False
        Dim dRightRaise As Double
        Dim dFillmentSpace, BPleatBWDart As Double
        Dim pt1 As Point2d

        ' Cleared here because SheathBackWaistDarts hands off to this routine before it clears the
        ' flag.
        gbBDartHemInt = False
        Select Case giGarmentType
            Case eGarmentType.Sheath, eGarmentType.Swim_Suit, eGarmentType.Corset
                bAddWidth = True
                dRightRaise = 0
            Case eGarmentType.Pants
                If udtStyle.ULength = 4 Then bAddWidth = True
                Select Case udtStyle.ULength
                    Case 1 'Twenties
                        dRightRaise = -udtSetting.Blousing
                    Case 2 'Empire
                        dRightRaise = -udtSetting.RaiseWaist
                    Case 4 'Full
                        dRightRaise = 0
                End Select
            Case eGarmentType.Post_Modern_Fashion
                If udtStyle.ULength = 0 Then bAddWidth = True  'Hip Huggers
                Select Case udtStyle.ULength
                    Case 1      'Twenties
                        dRightRaise = -udtSetting.Blousing
                    Case 2
                        dRightRaise = -udtSetting.RaiseWaist
                    Case Else
                        dRightRaise = 0
                End Select
        End Select
        dFillmentSpace = (udtMeas.Cf / 3) * 2
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1
        ' The width always comes from GetBackDartWidth; this routine has no fixed Dress Shirt
        ' width.
        BWDart = GetBackDartWidth(BWaist, BHip)

        If BWDart < 0.125 Then Exit Sub

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = SideBackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        WaistLeftDart.Y = dRightRaise
        WaistRightDart.Y = dRightRaise

        ' Body side 1 again swaps which end has the larger X. BPleatBWDart below is an absolute
        ' value, so the swap does not change the width.
        Select Case giBBodySide
            Case 0
                WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
                WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
            Case 1
                WaistLeftDart.X = BUDartPoint.X + (BWDart / 2)
                WaistRightDart.X = BUDartPoint.X - (BWDart / 2)
        End Select

        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
            Select Case udtStyle.BWaistStyle
                Case 1
                    If CbHem.Y > -udtSetting.LBDartLength Then
                        BLDartPoint.Y = CbHem.Y + 0.5
                        gbBDartHemInt = True
                    End If
                Case 2, 3
                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPt)
                    If gbBDartHemInt = True Then
                        BLDartPoint.Y = BDartPt.Y + 0.5
                    End If
            End Select
        Else
            If bAddWidth = True Then
                If CbHem.Y > -udtSetting.LBDartLength Then
                    gbBDartHemInt = True
                Else
                    gbBDartHemInt = False
                End If
            End If
        End If

        BPleatBWDart = System.Math.Abs(WaistRightDart.X - WaistLeftDart.X)


        Select Case udtStyle.BDarts
            Case 5 To 8 'Dart Ends

            Case Else
                ' The first pleat's sides hang from points half the width either side of the apex,
                ' at the apex height.
                pt1.X = BUDartPoint.X + BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = BUDartPoint.X - BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                ' The centre line runs from the apex up to waist height at the apex X.
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    If gbBDartHemInt = True Then
                        ' Clipped full-length pants: the sides drop vertically from each waist end
                        ' to BLDartPoint.Y, and the centre line goes down to the same height.
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Other clipped pleats run their sides straight from the waist ends to
                            ' the FindInt crossings on the back hem line, levelled to one Y. The
                            ' centre line runs from the apex to their midpoint.
                            FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)
                            DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        ' Unclipped back pleats hang from BLDartPoint.Y, half the pleat width
                        ' either side of BLDartPoint.X.
                        pt1.X = BLDartPoint.X + BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)

                        pt1.X = BLDartPoint.X - BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
        End Select

        Select Case giGarmentType
            Case eGarmentType.Post_Modern_Fashion, eGarmentType.Pants
                If udtStyle.ULength <> 4 Then
                    Select Case udtStyle.BDarts
                        Case 5 To 7
                            gActiveCAD.SetLayer(-1, 105)
                            gActiveCAD.SetColor(-1, colUSBack)
                    End Select
                End If
        End Select

        Select Case udtStyle.NumBTorsoDarts
            Case 2
                dTopDist = 2
                dBottomDist = 1
            Case 3
                dTopDist = 1.5
                dBottomDist = 0.75
            Case 4
                dTopDist = 1
                dBottomDist = 0.5
        End Select

        ' The apex drops by dBottomDist before each extra pleat; the lower point rises only while
        ' unclipped.
        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4
                Select Case giBBodySide
                    Case 0
                        ' The extra pleat is placed by gap, as in the dart routine. On body side 0
                        ' its hem ends are the first pleat's shifted by dTopDist + BWDart, the
                        ' same distance its centre moved. Example: Int1 ends at -12.25 and -11.75,
                        ' with dTopDist 2 and BWDart 1, give -9.25 and -8.75.
                        WaistLeftDart.X = WaistRightDart.X + dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        gdpLeftDartInt2.X = gdpLeftDartInt1.X + dTopDist + BWDart
                        gdpRightDartInt2.X = gdpRightDartInt1.X + dTopDist + BWDart
                        gdpLeftDartInt2.Y = gdpLeftDartInt1.Y
                        gdpRightDartInt2.Y = gdpRightDartInt1.Y
                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        gdpLeftDartInt2.X = gdpRightDartInt1.X - dTopDist - BWDart
                        gdpRightDartInt2.X = gdpLeftDartInt1.X - dTopDist - BWDart
                        gdpLeftDartInt2.Y = gdpRightDartInt1.Y
                        gdpRightDartInt2.Y = gdpLeftDartInt1.Y
                End Select

                ' The extra pleat's sides are drawn left first, from the moved apex height, half
                ' of BPleatBWDart either side of the new apex X.
                pt1.X = BUDartPoint.X - BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)
                pt1.X = BUDartPoint.X + BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    If gbBDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Clipped extra pleats end at the shifted hem ends, with the centre
                            ' line running from the apex to their midpoint.
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                            DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        pt1.X = BLDartPoint.X - BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)
                        pt1.X = BLDartPoint.X + BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 3, 4
                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        ' On body side 0 each later step again shifts the hem ends by dTopDist +
                        ' BWDart, matching the move of the pleat's centre.
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X + dTopDist + BWDart
                        gdpRightDartInt2.X = gdpRightDartInt2.X + dTopDist + BWDart
                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X - dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt2.X - dTopDist
                End Select

                pt1.X = BUDartPoint.X - BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)
                pt1.X = BUDartPoint.X + BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    If gbBDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                            DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        pt1.X = BLDartPoint.X - BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)
                        pt1.X = BLDartPoint.X + BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + dBottomDist
        Select Case udtStyle.NumBTorsoDarts
            Case 4
                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X + dTopDist + BWDart
                        gdpRightDartInt2.X = gdpRightDartInt2.X + dTopDist + BWDart
                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dTopDist
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        gdpLeftDartInt2.X = gdpLeftDartInt2.X - dTopDist
                        gdpRightDartInt2.X = gdpRightDartInt2.X - dTopDist
                End Select

                pt1.X = BUDartPoint.X - BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)
                pt1.X = BUDartPoint.X + BPleatBWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bAddWidth = True Then
                    If gbBDartHemInt = True Then
                        If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                            pt1.X = WaistRightDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, pt1)
                            pt1.X = WaistLeftDart.X
                            pt1.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, pt1)

                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = pt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                            DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        pt1.X = BLDartPoint.X - BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistLeftDart)
                        pt1.X = BLDartPoint.X + BPleatBWDart / 2
                        pt1.Y = BLDartPoint.Y
                        DrawDartLeg(pt1, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else

        End Select

        ' The back layer and colour are restored at the end, which undoes any layer 105 switch.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
    End Sub

    ''' <summary>
    ''' Front dart for waist-seamed dresses, with the left half of the dart turned by -dAngle about
    ''' the apex. FSideWaist is the caller's point and hides the module field of the same name. This
    ''' routine does not set FSideHip, so CalcFrontDartHemInt receives whatever an earlier routine
    ''' left there.
    ''' </summary>
    Sub SheathFrontDartsForWaistDresses(ByVal dAngle As Double, ByVal FSideWaist As Point2d)

        ' Cleared so that only GetFrontDartPointHemInt below can decide whether this dart meets
        ' the hem.
        gbFDartHemInt = False

        ' Only the front lengths are used from this call: FrontFinLength becomes the waist line of
        ' this piece and SideFrontFinLength the Y of FSideHem.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If

        ' One dart takes the whole excess here, whatever NumFTorsoDarts says and without the
        ' WaistFit halving. Example: FHip 10 and FWaist 7.5 give 1.75.
        FWDart = FHip - 0.75 - FWaist
        ' Below 0.125 nothing is drawn, and gdFStWaistLen and gdpEmpireFRDart keep whatever they
        ' held before.
        If FWDart < 0.125 Then Exit Sub

        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        ' The waist ends sit at FrontFinLength, the waist line of this piece, not at Y 0.
        WaistLeftDart.Y = FrontFinLength
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = FrontFinLength

        ' FSideHem and CfHem form the hem line given to GetFrontDartPointHemInt. CfHem.Y equals
        ' the waist Y here, so that line starts on the waist line at centre front.
        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' The flag was cleared at the top, so it is True only if GetFrontDartPointHemInt set it.
        GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
        If gbFDartHemInt = True Then FLDartPoint.Y = FDartPt.Y + 0.5

        If gbFDartHemInt = True Then
            ' CalcFrontDartHemInt receives the hem line, both side points, both waist ends and the
            ' lifted lower point. The turn just below reads gdpLeftDartInt1, so it must come after
            ' this call.
            CalcFrontDartHemInt(CfHem, FSideWaist, FSideHip, FSideHem, WaistRightDart, WaistLeftDart, FLDartPoint)
            ' LegLength is measured first so each re-placed point keeps its distance from
            ' FUDartPoint and only its direction turns by -dAngle. The right half of the dart
            ' stays where it is.
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
        Else
            ' Unclipped: the right hem end is put straight below FLDartPoint on the waist line,
            ' before FLDartPoint is itself turned.
            gdpRightDartInt1.X = FLDartPoint.X
            gdpRightDartInt1.Y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            ' The lower point is turned about the apex, so the left half ends at a moved point
            ' while the right half keeps the unturned one.
            LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            ' The left hem end is the right one, straight below FLDartPoint on the waist line,
            ' turned by -dAngle. Both halves therefore start from the same unturned point.
            LinePt(FUDartPoint, gdpRightDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
        End If

        ' Both upper legs use DrawWaistDartLeg after the left waist end has been turned, so the
        ' left leg is drawn at its new angle.
        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)

        Dim DartMid As Point2d
        ' DartMid is the midpoint of the unturned right end and the turned left end. It is passed
        ' to TrueWaistDartEnd together with those ends.
        LocateMid(WaistRightDart, WaistLeftDart, DartMid)
        TrueWaistDartEnd(FUDartPoint, DartMid, WaistRightDart, WaistLeftDart)

        ' This is the waist seam length without the dart: from centre front at X 0 to the right
        ' leg, plus from the turned left leg to the side waist. Example: 3 + 4.5 = 7.5.
        dpP0.X = 0
        dpP0.Y = WaistRightDart.Y
        ' The front waist seam is laid out in two pieces that skip the dart: from centre front to
        ' the right leg, then from the left leg to FSideWaist, the caller's side point.
        AddLineBP(dpP0, WaistRightDart)
        LegLength = LINELENGTH(dpP0, WaistRightDart)
        AddLineBP(WaistLeftDart, FSideWaist)
        gdFStWaistLen = LINELENGTH(WaistLeftDart, FSideWaist) + LegLength
        ' Only the X of gdpEmpireFRDart is written here; its Y keeps whatever it held.
        gdpEmpireFRDart.X = WaistRightDart.X

    End Sub

    ''' <summary>
    ''' Front darts for waist-seamed pieces. The first dart is drawn with its left half turned by
    ''' -dAngle, at most one extra dart follows, and a positive SeamAll adds a seam-allowance
    ''' outline around the first dart's legs.
    ''' </summary>
    Sub SheathFrontDartsForWaist(ByVal dAngle As Double)

        ' Cleared so that only GetFrontDartPointHemInt below can set it on this call.
        gbFDartHemInt = False

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' BustAdj is zeroed first because DartPivot below reads it. Without the reset, a body type
        ' other than adult female would pick up the value left by another routine.
        BustAdj = 0
        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If

        ' The waist is at Y 0 here, unlike the dresses routine, which puts it at FrontFinLength.
        Select Case giFBodySide
            Case 0
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = 0
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            Case 1
                FSideWaist.X = FHip + 0.75
                FSideWaist.Y = 0
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select

        ' The excess is split by NumFTorsoDarts, with no WaistFit halving.
        If udtStyle.NumFTorsoDarts = 0 Then
            FWDart = 0
        Else
            ' The explicit 0 case above avoids dividing by zero and gives a width that fails the
            ' 0.125 test. Example: FHip 10, FWaist 7 and two darts give (10 - 0.75 - 7) / 2 =
            ' 1.125 per dart.
            FWDart = (FHip - 0.75 - FWaist) / udtStyle.NumFTorsoDarts
        End If
        If FWDart < 0.125 Then Exit Sub

        ' The first dart's waist ends sit on Y 0, FWDart / 2 either side of the apex, on both body
        ' sides.
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0

        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' The hem test here is a single call to GetFrontDartPointHemInt with the right waist end.
        ' Its FDartPt is used only when the flag comes back True.
        GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
        If gbFDartHemInt = True Then FLDartPoint.Y = FDartPt.Y + 0.5

        If gbFDartHemInt = True Then
            CalcFrontDartHemInt(CfHem, FSideWaist, FSideHip, FSideHem, WaistRightDart, WaistLeftDart, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
            ' When clipped, the right leg is drawn unturned to its hem end with DrawDartLeg. The
            ' left leg is drawn with DrawWaistDartLeg after both of its ends have been turned by
            ' -dAngle.
            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
            DrawWaistDartLeg(WaistLeftDart, gdpLeftDartInt1)
        Else
            ' Unclipped: the right leg, and a line from FLDartPoint down to the hem point below
            ' it, are drawn first, while FLDartPoint is still unturned.
            DrawWaistDartLeg(FLDartPoint, WaistRightDart)
            gdpRightDartInt1.X = FLDartPoint.X
            gdpRightDartInt1.Y = FrontFinLength
            DrawWaistDartLeg(FLDartPoint, gdpRightDartInt1)

            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            ' Turning FLDartPoint after the right side is drawn lets the left leg end at the
            ' turned lower point while the right leg keeps the original one.
            LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            DrawWaistDartLeg(FLDartPoint, WaistLeftDart)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            ' The left hem end is the right one turned about the apex, and the last line joins it
            ' to the turned lower point.
            LinePt(FUDartPoint, gdpRightDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
            DrawWaistDartLeg(gdpLeftDartInt1, FLDartPoint)
        End If

        ' The upper legs are drawn last, so WaistLeftDart is already turned and the left upper leg
        ' starts where the left lower leg does.
        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)

        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                ' Only one extra dart is added, whether the count is 2, 3 or 4. Its waist ends are
                ' the first dart's unturned ends moved 2.25 toward negative X.
                WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) - 2.25
                WaistLeftDart.Y = 0
                WaistRightDart.X = FUDartPoint.X + (FWDart / 2) - 2.25
                WaistRightDart.Y = 0

                Dim DartPivot As Point2d
                ' The extra dart turns about DartPivot, a point built from the dart settings and
                ' BustAdj, not about its own apex. Its apex starts 2.25 to the left of and 1 below
                ' the pivot, and is turned with it.
                DartPivot.X = -udtSetting.DartPtHorz
                ' Example: Cf 14, DartPtVert 9, BustAdj 0.5 and UFDartLength 3 give a pivot Y of
                ' 14 + 2.75 - 9 + 0.5 - 3 = 5.25. Its X is -DartPtHorz.
                DartPivot.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj - udtSetting.UFDartLength

                FUDartPoint.X = DartPivot.X - 2.25
                FUDartPoint.Y = DartPivot.Y - 1
                ' FLDartPoint takes the new apex X but keeps its Y from the first dart, including
                ' the turn it received in the unclipped branch.
                FLDartPoint.X = FUDartPoint.X

                LegLength = LINELENGTH(FUDartPoint, DartPivot)
                ' The apex keeps its distance from DartPivot, about 2.46 (the root of 2.25 squared
                ' plus 1 squared), while its direction turns by -dAngle.
                LinePt(DartPivot, FUDartPoint, LegLength, -dAngle, FUDartPoint)

                If gbFDartHemInt = True Then
                    ' Each point keeps its distance from DartPivot and turns by -dAngle. This
                    ' routine does not set gdpRightDartInt2 or gdpLeftDartInt2, so the hem ends
                    ' turned here are the values an earlier routine left.
                    LegLength = LINELENGTH(DartPivot, WaistRightDart)
                    LinePt(DartPivot, WaistRightDart, LegLength, -dAngle, WaistRightDart)
                    LegLength = LINELENGTH(DartPivot, gdpRightDartInt2)
                    LinePt(DartPivot, gdpRightDartInt2, LegLength, -dAngle, gdpRightDartInt2)
                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                    LegLength = LINELENGTH(DartPivot, WaistLeftDart)
                    LinePt(DartPivot, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                    LegLength = LINELENGTH(DartPivot, gdpLeftDartInt2)
                    LinePt(DartPivot, gdpLeftDartInt2, LegLength, -dAngle, gdpLeftDartInt2)
                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                    LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                    DrawDartCenter(FUDartPoint, WaistDartCenter)
                Else
                    ' Unclipped: the right waist end, the lower point and the left waist end are
                    ' each turned about DartPivot at their own distance, and the legs meet at the
                    ' turned lower point.
                    LegLength = LINELENGTH(DartPivot, WaistRightDart)
                    LinePt(DartPivot, WaistRightDart, LegLength, -dAngle, WaistRightDart)
                    LegLength = LINELENGTH(DartPivot, FLDartPoint)
                    LinePt(DartPivot, FLDartPoint, LegLength, -dAngle, FLDartPoint)
                    DrawDartLeg(FLDartPoint, WaistRightDart)

                    LegLength = LINELENGTH(DartPivot, WaistLeftDart)
                    LinePt(DartPivot, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                    DrawDartLeg(FLDartPoint, WaistLeftDart)

                    DrawDartCenter(FUDartPoint, FLDartPoint)
                End If

                ' The extra dart's upper legs are drawn last, from the turned apex to the turned
                ' waist ends.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
            Case Else

        End Select

        ' The extra-dart block overwrote the apex and the lower point, so both are read again. The
        ' seam-allowance outline below is built around the first dart only.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' The waist ends are reset to the unturned first dart. The left end is turned again, where
        ' needed, below.
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0

        ' The seam-allowance outline is drawn only when SeamAll is positive. With 0 or less, the
        ' routine ends after the darts.
        If udtSetting.SeamAll > 0 Then
            ' P0 and P1 are the two ends of the right upper leg, moved SeamAll at a right angle to
            ' it; Locate only supplies the direction along the leg. The turn sign is opposite at
            ' the two ends because their base directions point opposite ways, which keeps both
            ' offset points on the same side of the leg.
            Locate(WaistRightDart, FUDartPoint, udtSetting.SeamAll, P0)
            Locate(FUDartPoint, WaistRightDart, udtSetting.SeamAll, P1)
            LinePt(WaistRightDart, P0, udtSetting.SeamAll, gdRAngle, P0)
            LinePt(FUDartPoint, P1, udtSetting.SeamAll, -gdRAngle, P1)

            ' LegLength is taken from the unturned left end, so the turned copy in dpP0 keeps the
            ' leg's length.
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            ' dpP0 is the left waist end turned by -dAngle, as drawn above. The left upper leg is
            ' offset from it the same way into P2–P3, with the signs mirrored so the offset goes
            ' to the outside of that leg.
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, dpP0)

            Locate(dpP0, FUDartPoint, udtSetting.SeamAll, P2)
            Locate(FUDartPoint, dpP0, udtSetting.SeamAll, P3)
            LinePt(dpP0, P2, udtSetting.SeamAll, -gdRAngle, P2)
            LinePt(FUDartPoint, P3, udtSetting.SeamAll, gdRAngle, P3)

            ' Int2 is the corner of the allowance outline at the apex, where the two offset upper
            ' legs cross.
            FindInt(P0, P1, P2, P3, Int2)

            ' When the hem is higher than -LFDartLength, the lower legs are cut by the hem line
            ' running from X 0 to X -FHip at FrontFinLength. Otherwise they run down to
            ' FLDartPoint.
            If FrontFinLength > -udtSetting.LFDartLength Then
                ' dpP1 sits straight below the apex at -LFDartLength. When the hem cuts the dart,
                ' the lower legs are aimed at this point rather than at FLDartPoint.
                dpP1.X = FUDartPoint.X
                dpP1.Y = -udtSetting.LFDartLength
                ' P0 and P1 are reused here for the horizontal hem line. From this point in this
                ' branch they no longer hold the right upper offset line computed above.
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                ' WaistDartCenter is reused as the point where the right lower leg line crosses
                ' the hem line. Example: right end (-2.5, 0), dpP1 (-3, -5) and hem Y -3 give a
                ' crossing at X -2.8.
                FindInt(WaistRightDart, dpP1, P0, P1, WaistDartCenter)

                ' P4–P5 is the right lower leg offset by SeamAll, running between the waist end
                ' and that hem crossing.
                Locate(WaistRightDart, WaistDartCenter, udtSetting.SeamAll, P4)
                Locate(WaistDartCenter, WaistRightDart, udtSetting.SeamAll, P5)
                LinePt(WaistRightDart, P4, udtSetting.SeamAll, -gdRAngle, P4)
                LinePt(WaistDartCenter, P5, udtSetting.SeamAll, gdRAngle, P5)
                DrawWaistDartLeg(P4, P5)

                dpP1.X = FUDartPoint.X
                dpP1.Y = -udtSetting.LFDartLength
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                ' The left crossing is found from the unturned left waist end. Both the end and
                ' the crossing are then turned by -dAngle about the apex.
                FindInt(WaistLeftDart, dpP1, P0, P1, WaistDartCenter)

                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                LegLength = LINELENGTH(FUDartPoint, WaistDartCenter)
                LinePt(FUDartPoint, WaistDartCenter, LegLength, -dAngle, WaistDartCenter)

                ' P6–P7 is the offset of the turned left lower leg. Its turn signs are mirrored
                ' from P4–P5, so the offset lies outside that leg.
                Locate(WaistLeftDart, WaistDartCenter, udtSetting.SeamAll, P6)
                Locate(WaistDartCenter, WaistLeftDart, udtSetting.SeamAll, P7)
                LinePt(WaistLeftDart, P6, udtSetting.SeamAll, gdRAngle, P6)
                LinePt(WaistDartCenter, P7, udtSetting.SeamAll, -gdRAngle, P7)
                DrawWaistDartLeg(P6, P7)

                ' Because P0–P1 is now the hem line, Int3 is where the right lower offset meets
                ' the hem. Int4 is the corner where the left upper and left lower offsets cross.
                FindInt(P0, P1, P4, P5, Int3)
                FindInt(P2, P3, P6, P7, Int4)
                ' The outline joins the waist end of the right lower offset to the apex corner
                ' Int2, and joins the left corner Int4 to Int2.
                DrawWaistDartLeg(P4, Int2)
                DrawWaistDartLeg(Int4, Int2)
            Else
                ' Unclipped: the right lower leg runs to FLDartPoint, as re-read above and
                ' unturned, and P4–P5 is its SeamAll offset.
                Locate(WaistRightDart, FLDartPoint, udtSetting.SeamAll, P4)
                Locate(FLDartPoint, WaistRightDart, udtSetting.SeamAll, P5)
                LinePt(WaistRightDart, P4, udtSetting.SeamAll, -gdRAngle, P4)
                LinePt(FLDartPoint, P5, udtSetting.SeamAll, gdRAngle, P5)

                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                ' The left end and the lower point are turned before P6–P7 is built, so the left
                ' lower offset follows the turned leg.
                LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
                LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)

                Locate(WaistLeftDart, FLDartPoint, udtSetting.SeamAll, P6)
                Locate(FLDartPoint, WaistLeftDart, udtSetting.SeamAll, P7)
                LinePt(WaistLeftDart, P6, udtSetting.SeamAll, gdRAngle, P6)
                LinePt(FLDartPoint, P7, udtSetting.SeamAll, -gdRAngle, P7)

                ' In this branch P0–P1 still holds the right upper offset. Int3 and Int4 are
                ' therefore the corners where the upper and lower offsets of each leg meet at the
                ' waist.
                FindInt(P0, P1, P4, P5, Int3)
                FindInt(P2, P3, P6, P7, Int4)

                ' These four lines join the two waist corners to the apex corner and to the lower
                ' ends of the lower offsets.
                DrawWaistDartLeg(Int3, Int2)
                DrawWaistDartLeg(Int3, P5)
                DrawWaistDartLeg(Int4, P7)
                DrawWaistDartLeg(Int4, Int2)

                ' The left lower outline is closed on the hem. The point below the apex is turned
                ' with the left half, and P0 is then set SeamAll off it at a right angle.
                dpP0.X = FUDartPoint.X
                dpP0.Y = FrontFinLength
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, -dAngle, dpP0)
                Locate(dpP0, P0, udtSetting.SeamAll, P0)
                LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)
                DrawWaistDartLeg(P0, P7)

                ' The right lower outline ends SeamAll to the left of the apex X on the hem line,
                ' without any turn.
                dpP0.X = FUDartPoint.X - udtSetting.SeamAll
                dpP0.Y = FrontFinLength
                DrawWaistDartLeg(dpP0, P5)
            End If
        End If

    End Sub

    ''' <summary>
    ''' FUDartPoint is passed by value, so moving the apex changes only this copy. WaistRightDart
    ''' and WaistLeftDart are passed by reference: their span sets the dart width, and on return the
    ''' caller's points hold the waist ends of the last extra dart.
    ''' </summary>
    Sub PeplumFrontWaistDarts(ByVal FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        Dim dTopDist, dBottomDist As Double

        ' The pleat routine receives the apex before the UFDartLength drop and the caller's
        ' unchanged waist points.
        If udtStyle.FWaistPleats Then
            PeplumFrontWaistPleats(FUDartPoint, WaistRightDart, WaistLeftDart)
            Exit Sub
        End If

        ' GetDressWaistLength supplies FrontFinLength, which sets where every centre line in this
        ' routine stops.
        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' The width is whatever the caller's two waist points span, in either order.
        FWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)
        ' A narrow width returns before the caller's waist points are touched.
        If FWDart < 0.125 Then Exit Sub

        ' The passed point is lowered by UFDartLength to give the apex. The centre line runs from
        ' there down to FrontFinLength, which GetDressWaistLength fills.
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength
        ' FLDartPoint is the lower end of the centre line, straight below the apex on
        ' FrontFinLength.
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = FrontFinLength

        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13 'Dart Ends

            Case Else
                ' The first dart's legs run from the lowered apex to the caller's waist ends, at
                ' whatever Y those ends arrive with.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)
        End Select

        ' With NumFTorsoDarts 0, 1 or above 4, no extra block runs and the caller's waist points
        ' return unchanged.
        Select Case udtStyle.NumFTorsoDarts
            Case 2
                dTopDist = 2.25
                dBottomDist = 1
            Case 3
                dTopDist = 1.75
                dBottomDist = 0.75
            Case 4
                dTopDist = 1.25
                dBottomDist = 0.5
        End Select

        ' No body-side switch here, so extra front peplum darts always move toward negative X.
        ' Example with two darts: the second dart's centre is 2.25 to the left and its apex 1
        ' lower.
        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                FUDartPoint.X = FUDartPoint.X - dTopDist
                ' Each extra dart lowers the apex by dBottomDist, but its centre line still ends
                ' on FrontFinLength, so the centre line gets shorter with each dart.
                FUDartPoint.Y = FUDartPoint.Y - dBottomDist
                FLDartPoint.X = FUDartPoint.X

                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)
            Case Else

        End Select

        Select Case udtStyle.NumFTorsoDarts
            Case 3, 4
                ' The third dart steps again from the second, so its centre is twice dTopDist from
                ' the first. Example with three darts: 3.5 to the left and 1.5 lower.
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                FUDartPoint.X = FUDartPoint.X - dTopDist
                FUDartPoint.Y = FUDartPoint.Y - dBottomDist
                FLDartPoint.X = FUDartPoint.X

                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)
            Case Else

        End Select

        Select Case udtStyle.NumFTorsoDarts
            Case 4
                ' Only count 4 reaches here, and the caller's waist points then hold this fourth
                ' dart's ends.
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                FUDartPoint.X = FUDartPoint.X - dTopDist
                FUDartPoint.Y = FUDartPoint.Y - dBottomDist
                FLDartPoint.X = FUDartPoint.X

                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The back apex comes from GetBackDartPoint, not from the caller. The caller's waist points
    ''' supply the width, are moved onto BackFinLength, and, being passed by reference, are left at
    ''' the last extra dart.
    ''' </summary>
    Sub PeplumBackWaistDarts(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        Dim dTopDist, dBottomDist As Double

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        ' This runs after GetBackDartPoint, so the pleat routine receives the fresh back apex; it
        ' takes that apex by value.
        If udtStyle.BWaistPleats Then
            PeplumBackWaistPleats(BUDartPoint, WaistRightDart, WaistLeftDart)
            Exit Sub
        End If

        ' BackFinLength from GetDressWaistLength becomes the waist Y of every back dart and the
        ' lower end of each centre line.
        GetDressWaistLength(FrontFinLength, BackFinLength)

        BWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)
        ' A narrow width returns with the caller's points untouched, although BUDartPoint has
        ' already been refreshed.
        If BWDart < 0.125 Then Exit Sub

        ' Example: apex Y 10 and UBDartLength 4 put the apex at 6.
        BUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        BLDartPoint.Y = BackFinLength
        ' Unlike the front peplum, the back moves the caller's waist ends onto BackFinLength
        ' before the first dart is drawn.
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.Y = BackFinLength

        Select Case udtStyle.BDarts
            Case 5 To 8 'Dart Ends

            Case Else
                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartCenter(BUDartPoint, BLDartPoint)
        End Select

        Select Case udtStyle.NumBTorsoDarts
            Case 2
                dTopDist = 2
                dBottomDist = 1
            Case 3
                dTopDist = 1.5
                dBottomDist = 0.75
            Case 4
                dTopDist = 1
                dBottomDist = 0.5
        End Select

        ' Only the apex moves for each extra dart; the lower point stays on BackFinLength.
        BUDartPoint.Y = BUDartPoint.Y - dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4
                ' Each extra dart starts dTopDist past the previous WaistRightDart.X and is BWDart
                ' wide.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                ' Example: a previous right end at -10, dTopDist 2 and BWDart 1 put the next dart
                ' from -8 to -7, with its apex and lower point at X -7.5.
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartCenter(BUDartPoint, BLDartPoint)
            Case Else

        End Select

        ' This step comes after the second dart, so the third dart's apex ends two steps below the
        ' first.
        BUDartPoint.Y = BUDartPoint.Y - dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartCenter(BUDartPoint, BLDartPoint)
            Case Else

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartCenter(BUDartPoint, BLDartPoint)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The dart width comes from the caller's points. Those points are then re-centred on the apex,
    ''' and the caller sees the change because they are passed by reference. Exactly one extra dart
    ''' follows, 2.25 to the left and 1 lower, whatever NumFTorsoDarts is.
    ''' </summary>
    Sub PeplumLiningFrontWaistDarts(ByVal FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        ' FrontFinLength from GetDressWaistLength is where both centre lines stop.
        GetDressWaistLength(FrontFinLength, BackFinLength)

        FWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X) / 1
        If FWDart < 0.125 Then Exit Sub

        ' The apex is lowered by UFDartLength on this copy only; the caller's point is unchanged.
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = FrontFinLength

        ' Example: apex X -3 and a caller span of 1 put the ends at -2.5 and -3.5, wherever the
        ' caller had them.
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)

        Dim dTopDist, dBottomDist As Double

        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13 'Dart Ends

            Case Else
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)
        End Select

        ' Spacing is fixed at 2.25 along the waist and 1 down for the apex, the two-dart values of
        ' the torso tables.
        dTopDist = 2.25
        dBottomDist = 1

        ' After this move the caller's points hold the extra dart's ends, 2.25 further toward
        ' negative X.
        WaistLeftDart.X = WaistLeftDart.X - dTopDist
        WaistRightDart.X = WaistRightDart.X - dTopDist
        FUDartPoint.X = FUDartPoint.X - dTopDist
        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        FLDartPoint.X = FUDartPoint.X

        DrawDartLeg(FUDartPoint, WaistRightDart)
        DrawDartLeg(FUDartPoint, WaistLeftDart)
        DrawDartCenter(FUDartPoint, FLDartPoint)

    End Sub

    ''' <summary>
    ''' Back lining: the first dart is centred on the back apex and exactly one extra dart follows;
    ''' the caller's points are changed by reference.
    ''' </summary>
    Sub PeplumLiningBackWaistDarts(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        ' The back apex comes from GetBackDartPoint before the lengths are read; the caller's
        ' points supply only the width.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetDressWaistLength(FrontFinLength, BackFinLength)

        BWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X) / 1
        If BWDart < 0.125 Then Exit Sub

        ' Example: apex Y 10 and UBDartLength 4 put the apex at 6, and the lower point goes to
        ' BackFinLength.
        BUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        BLDartPoint.Y = BackFinLength

        ' Here WaistRightDart takes the smaller X, the reverse of the side-0 layout in the sheath
        ' back routines.
        WaistRightDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.X = BUDartPoint.X + (BWDart / 2)
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.Y = BackFinLength

        Dim dTopDist, dBottomDist As Double

        Select Case udtStyle.BDarts
            Case 5 To 8 'Dart Ends

            Case Else
                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartCenter(BUDartPoint, BLDartPoint)
        End Select

        ' BWDart is added because here the first dart's WaistRightDart is its lower-X edge.
        ' Starting BWDart + 2 past it leaves 2 of waist between the darts. Example: apex X 0 and
        ' BWDart 1 give a first dart from -0.5 to 0.5 and a second from 2.5 to 3.5.
        dTopDist = 2 + BWDart
        dBottomDist = 1

        ' The extra dart's apex is 1 lower than the first dart's.
        BUDartPoint.Y = BUDartPoint.Y - dBottomDist

        WaistLeftDart.X = WaistRightDart.X + dTopDist
        WaistRightDart.X = WaistLeftDart.X + BWDart
        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

        DrawDartLeg(BUDartPoint, WaistLeftDart)
        DrawDartLeg(BUDartPoint, WaistRightDart)
        DrawDartCenter(BUDartPoint, BLDartPoint)

    End Sub

    ''' <summary>
    ''' Pleats are drawn as straight lines from a level line through the apex up to the waist ends.
    ''' FUDartPoint is a copy; the waist ends are the caller's and are moved by reference.
    ''' </summary>
    Sub PeplumFrontWaistPleats(ByVal FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        Dim dTopDist, dBottomDist As Double

        GetDressWaistLength(FrontFinLength, BackFinLength)

        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = FrontFinLength

        FWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)
        ' The narrow test comes after FLDartPoint has been written, so that module field changes
        ' even when the routine exits; the caller's waist points do not.
        If FWDart < 0.125 Then Exit Sub

        Dim pt1 As Point2d

        ' The dart-end codes skip only the first pleat; the extra pleats below are still drawn.
        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13 'Dart Ends

            Case Else
                ' Each pleat line starts level with the apex, at apex X plus or minus half the
                ' width, and runs to the caller's waist end.
                pt1.X = FUDartPoint.X + FWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(pt1, WaistLeftDart)

                ' The centre line runs from the lowered apex up to the caller's waist height at
                ' the apex X.
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)
        End Select

        Select Case udtStyle.NumFTorsoDarts
            Case 2
                dTopDist = 2.25
                dBottomDist = 1
            Case 3
                dTopDist = 1.75
                dBottomDist = 0.75
            Case 4
                dTopDist = 1.25
                dBottomDist = 0.5
        End Select

        ' From here the waist ends sit on FrontFinLength. The first pleat above was drawn to the
        ' caller's original height.
        WaistLeftDart.Y = FrontFinLength
        WaistRightDart.Y = FrontFinLength

        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                ' Extra pleats move by dTopDist toward negative X, as in the peplum dart routine,
                ' and the apex drops by dBottomDist each time.
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                FUDartPoint.X = FUDartPoint.X - dTopDist
                FLDartPoint.X = FUDartPoint.X
                FUDartPoint.Y = FUDartPoint.Y - dBottomDist

                pt1.X = FUDartPoint.X + FWDart / 2
                pt1.Y = FUDartPoint.Y
                ' Each extra pleat's sides are FWDart apart at the apex height, the same width as
                ' the first pleat.
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(pt1, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)
            Case Else

        End Select

        Select Case udtStyle.NumFTorsoDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                FUDartPoint.X = FUDartPoint.X - dTopDist
                FUDartPoint.Y = FUDartPoint.Y - dBottomDist
                FLDartPoint.X = FUDartPoint.X

                pt1.X = FUDartPoint.X + FWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(pt1, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)
            Case Else

        End Select

        Select Case udtStyle.NumFTorsoDarts
            Case 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                FUDartPoint.X = FUDartPoint.X - dTopDist
                FUDartPoint.Y = FUDartPoint.Y - dBottomDist
                FLDartPoint.X = FUDartPoint.X

                pt1.X = FUDartPoint.X + FWDart / 2
                pt1.Y = FUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(pt1, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' BUDartPoint is a copy from the caller. BLDartPoint and BWDart are module fields, and the
    ''' waist ends are the caller's, moved by reference.
    ''' </summary>
    Sub PeplumBackWaistPleats(ByVal BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        Dim dTopDist, dBottomDist As Double

        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' The apex is lowered on this copy only. BLDartPoint is set to BackFinLength before the
        ' width test, so it changes even if the routine exits.
        BUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        BLDartPoint.Y = BackFinLength

        ' The width is the caller's span, in either order.
        BWDart = System.Math.Abs(WaistRightDart.X - WaistLeftDart.X)
        If BWDart < 0.125 Then Exit Sub

        Dim pt1 As Point2d

        ' Back dart-end codes 5 to 8 skip only the first pleat.
        Select Case udtStyle.BDarts
            Case 5 To 8 'Dart Ends

            Case Else
                ' The first pleat's sides start at the apex height, BWDart / 2 either side of the
                ' apex X, and end at the caller's waist points.
                pt1.X = BUDartPoint.X + BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = BUDartPoint.X - BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)
        End Select

        Select Case udtStyle.NumBTorsoDarts
            Case 2
                dTopDist = 2
                dBottomDist = 1
            Case 3
                dTopDist = 1.5
                dBottomDist = 0.75
            Case 4
                dTopDist = 1
                dBottomDist = 0.5
        End Select

        ' From the second pleat on, the waist ends sit on BackFinLength; the first pleat used the
        ' caller's own heights.
        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.Y = BackFinLength

        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4
                ' Each extra pleat starts dTopDist past the previous WaistRightDart.X, the same
                ' gap rule as the peplum back darts.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

                pt1.X = BUDartPoint.X + BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = BUDartPoint.X - BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)
            Case Else

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

                pt1.X = BUDartPoint.X + BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = BUDartPoint.X - BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)
            Case Else

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist

        Select Case udtStyle.NumBTorsoDarts
            Case 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

                pt1.X = BUDartPoint.X + BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistRightDart)
                pt1.X = BUDartPoint.X - BWDart / 2
                pt1.Y = BUDartPoint.Y
                DrawDartLeg(pt1, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The front lining always has the first dart plus one extra, each half the excess. Only the
    ''' style name decides whether the dart continues below the waist.
    ''' </summary>
    Sub SheathFrontLiningWaistDarts()

        Dim dTopDist, dBottomDist As Double
        Dim bAddWidth As Boolean
        Dim dLeftRaise As Double

        ' A Peplum lining moves the waist ends to -RaiseWaist and stops at the waist. Box, Cropped
        ' and J1105-W stop at the waist with no raise.
        Select Case udtStyle.StyleName
            Case "Peplum"
                bAddWidth = False
                dLeftRaise = -udtSetting.RaiseWaist
            Case "Box", "Cropped", "J1105-W"
                bAddWidth = False
                dLeftRaise = 0
            Case Else
                bAddWidth = True
                dLeftRaise = 0
        End Select

        ' The flag is cleared after the style switch, and only styles with bAddWidth True run the
        ' hem test below.
        gbFDartHemInt = False

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If

        Select Case giFBodySide
            Case 0
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = FrontFinLength
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            Case 1
                FSideWaist.X = FHip + 0.75
                FSideWaist.Y = FrontFinLength
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select

        ' A fixed split in two, with no WaistFit halving. Example: FHip 10 and FWaist 7.25 give 1
        ' per dart.
        FWDart = (FHip - 0.75 - FWaist) / 2
        ' A narrow dart exits before the hem test, the drawing and the layer reset.
        If FWDart < 0.125 Then Exit Sub

        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' Both body sides place WaistLeftDart at the smaller X; only the placeholder hem-end
        ' offsets swap.
        Select Case giFBodySide
            Case 0
                WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
            Case 1
                WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
                WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
        End Select

        WaistLeftDart.Y = dLeftRaise
        WaistRightDart.Y = dLeftRaise

        gdpRightDartInt1.Y = CfHem.Y
        gdpLeftDartInt1.Y = CfHem.Y
        WaistDartCenter.Y = CfHem.Y

        ' The lining hem test has no post-modern or full-pants case. Example: with LFDartLength 5,
        ' CfHem.Y -4 clips the dart and -6 does not.
        If bAddWidth = True Then
            If CfHem.Y > -udtSetting.LFDartLength Then
                gbFDartHemInt = True
            Else
                gbFDartHemInt = False
            End If
        End If

        ' Dolman and Kimono skip the first dart, but the extra dart below is always drawn.
        If udtStyle.StyleName <> "Dolman" And udtStyle.StyleName <> "Kimono" Then

            Select Case udtStyle.FDarts
                Case 8, 9, 12, 13 'Dart Ends

                Case Else
                    ' First lining dart: upper legs and a vertical centre line, as in the sheath
                    ' front routine.
                    DrawDartLeg(FUDartPoint, WaistRightDart)
                    DrawDartLeg(FUDartPoint, WaistLeftDart)

                    dpP1.X = FUDartPoint.X
                    dpP1.Y = WaistRightDart.Y
                    DrawDartLeg(FUDartPoint, dpP1)

                    If bAddWidth = True Then
                        If gbFDartHemInt = True Then
                            ' Clipped lining darts end where each leg crosses the hem line,
                            ' levelled to one Y.
                            FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Unclipped lining darts meet at FLDartPoint.
                            DrawDartLeg(FLDartPoint, WaistRightDart)
                            DrawDartLeg(FLDartPoint, WaistLeftDart)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            DrawDartCenter(dpP0, FLDartPoint)
                        End If
                    End If

            End Select
        End If

        ' Fixed spacing for the single extra lining dart, the same as the two-dart torso setting.
        dTopDist = 2.25
        dBottomDist = 1

        ' One step of apex drop and lower-point rise, as in the two-dart sheath case.
        FUDartPoint.Y = FUDartPoint.Y - dBottomDist
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + dBottomDist

        Select Case giFBodySide
            Case 0
                ' Body side 0 moves the extra dart 2.25 toward negative X, and body side 1 toward
                ' positive X.
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                FUDartPoint.X = FUDartPoint.X - dTopDist
                FLDartPoint.X = FUDartPoint.X
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CfHem.Y
                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CfHem.Y
                WaistDartCenter.Y = CfHem.Y
            Case 1
                WaistLeftDart.X = WaistLeftDart.X + dTopDist
                WaistRightDart.X = WaistRightDart.X + dTopDist
                FUDartPoint.X = FLDartPoint.X + dTopDist
                FLDartPoint.X = FLDartPoint.X + dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CfHem.Y
                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CfHem.Y
                WaistDartCenter.Y = CfHem.Y
        End Select

        DrawDartLeg(FUDartPoint, WaistRightDart)
        DrawDartLeg(FUDartPoint, WaistLeftDart)

        dpP1.X = FUDartPoint.X
        dpP1.Y = WaistRightDart.Y
        DrawDartLeg(FUDartPoint, dpP1)

        If bAddWidth = True Then
            If gbFDartHemInt = True Then
                ' Only styles outside Peplum, Box, Cropped and J1105-W can reach this full-length
                ' pants case, since those four leave bAddWidth False.
                If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                    DrawDartLeg(WaistRightDart, FLDartPoint)
                    DrawDartLeg(WaistLeftDart, FLDartPoint)

                    dpP0.X = FUDartPoint.X
                    dpP0.Y = WaistRightDart.Y
                    dpP1.X = FUDartPoint.X
                    dpP1.Y = FLDartPoint.Y
                    DrawDartLeg(dpP0, dpP1)
                Else
                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                    dpP1.X = FUDartPoint.X
                    dpP1.Y = WaistRightDart.Y
                    DrawDartCenter(dpP1, WaistDartCenter)
                End If
            Else
                DrawDartLeg(FLDartPoint, WaistRightDart)
                DrawDartLeg(FLDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, FLDartPoint)
            End If
        End If
        ' Layer 100 and colUFront are set at the end, as in the sheath front routine.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Back lining darts: the first dart plus at most one extra, each half the back excess, with
    ''' the lower half decided only by style name. Dart-end codes 5 to 8 stop the routine after the
    ''' first dart, and no layer or colour change is made.
    ''' </summary>
    Sub SheathBackLiningWaistDarts()

        Dim dTopDist, dBottomDist As Double
        Dim bAddWidth As Boolean
        Dim dRightRaise As Double

        ' Cleared before the style switch, so only the hem test below can set it.
        gbBDartHemInt = False

        Select Case udtStyle.StyleName
            Case "Peplum"
                bAddWidth = False
                dRightRaise = -udtSetting.RaiseWaist
            Case "Box", "Cropped", "J1105-W"
                bAddWidth = False
                dRightRaise = 0
            Case Else
                bAddWidth = True
                dRightRaise = 0
        End Select

        Dim dFillmentSpace As Double
        dFillmentSpace = (udtMeas.Cf / 3) * 2

        ' GetSkirtFinLength supplies BackFinLength and SideBackFinLength for the back hem line.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetEmpireFinLength(CfWaistPt.Y, CbWaistPt.Y)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1
        ' A fixed split in two, taken after the shaped-back +1 on the waist.
        BWDart = (BHip - 0.75 - BWaist) / 2
        ' A narrow dart exits before anything is placed or drawn.
        If BWDart < 0.125 Then Exit Sub
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = SideBackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        Select Case giBBodySide
            ' Example on body side 0: apex X -10 and BWDart 0.5 give waist ends at -10.25 and
            ' -9.75, with placeholder hem ends at -9.75 and -10.25.
            Case 0
                WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
                WaistLeftDart.Y = dRightRaise
                WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
                WaistRightDart.Y = dRightRaise
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y
            Case 1
                WaistLeftDart.X = BUDartPoint.X + (BWDart / 2)
                WaistLeftDart.Y = dRightRaise
                WaistRightDart.X = BUDartPoint.X - (BWDart / 2)
                WaistRightDart.Y = dRightRaise
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y
        End Select
        ' The back lining hem test has no post-modern case. Example: CbHem.Y -4 and LBDartLength 6
        ' clip the dart.
        If bAddWidth = True Then
            If CbHem.Y > -udtSetting.LBDartLength Then
                gbBDartHemInt = True
            Else
                gbBDartHemInt = False
            End If
        End If

        ' The first back lining dart is drawn whatever BDarts is; codes 5 to 8 only stop the extra
        ' dart below.
        DrawDartLeg(BUDartPoint, WaistRightDart)
        DrawDartLeg(BUDartPoint, WaistLeftDart)

        dpP0.X = BUDartPoint.X
        dpP0.Y = WaistLeftDart.Y
        DrawDartCenter(BUDartPoint, dpP0)

        If bAddWidth = True Then
            If gbBDartHemInt = True Then
                ' Clipped: FindInt replaces both hem placeholders with the points where the legs
                ' cross CbHem–BSideHem.
                FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)
                gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistRightDart.Y
                dpP1.X = BUDartPoint.X
                dpP1.Y = gdpRightDartInt1.Y
                DrawDartLeg(dpP0, dpP1)
            Else
                ' Unclipped: the right leg, the centre line and the left leg all end at
                ' BLDartPoint.
                DrawDartLeg(BLDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, BLDartPoint)

                DrawDartLeg(BLDartPoint, WaistLeftDart)
            End If
        End If

        ' Codes 5 to 8 leave the routine before the extra dart is drawn. This routine never
        ' changes the layer or colour.
        Select Case udtStyle.BDarts
            Case 5 To 8 'Dart Ends
                Exit Sub
        End Select

        ' Fixed spacing for the one extra back lining dart: a gap of 2 along the waist and 1 down
        ' for the apex.
        dTopDist = 2
        dBottomDist = 1

        BUDartPoint.Y = BUDartPoint.Y - dBottomDist
        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + dBottomDist

        Select Case giBBodySide
            Case 0
                ' Example on body side 0: a first-dart right end at -11.5 and BWDart 1 place the
                ' extra dart from -9.5 to -8.5.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CbHem.Y
                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y
            Case 1
                WaistLeftDart.X = WaistRightDart.X - BWDart - dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = BUDartPoint.X
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                gdpRightDartInt2.Y = CbHem.Y
                gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt2.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y
        End Select

        DrawDartLeg(BUDartPoint, WaistLeftDart)
        DrawDartLeg(BUDartPoint, WaistRightDart)

        dpP0.X = BUDartPoint.X
        dpP0.Y = WaistLeftDart.Y
        DrawDartCenter(BUDartPoint, dpP0)

        If bAddWidth = True Then
            If gbBDartHemInt = True Then
                ' Full-length pants keep the converging lower shape here too.
                If giGarmentType = eGarmentType.Pants And udtStyle.ULength = 4 Then
                    DrawDartLeg(WaistRightDart, BLDartPoint)
                    DrawDartLeg(WaistLeftDart, BLDartPoint)

                    dpP0.X = BUDartPoint.X
                    dpP0.Y = WaistRightDart.Y
                    dpP1.X = BUDartPoint.X
                    dpP1.Y = BLDartPoint.Y
                    DrawDartLeg(dpP0, dpP1)
                Else
                    ' A clipped extra dart ends at the fixed hem ends, and its centre line goes to
                    ' their midpoint.
                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                    LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                    dpP0.X = BUDartPoint.X
                    dpP0.Y = WaistLeftDart.Y
                    DrawDartCenter(dpP0, WaistDartCenter)
                End If
            Else
                DrawDartLeg(BLDartPoint, WaistLeftDart)
                DrawDartLeg(BLDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, BLDartPoint)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Front waist darts for a dress whose waist is at udtSetting.FinLength. Each dart hangs from
    ''' the waist to a point LFDartLength below, with legs from that point up to both waist ends and
    ''' a centre line. The first dart's right edge comes from the torso-dart width, and up to three
    ''' more follow, each dTopDist toward negative X and 0.25 shorter. Pleats hand off to
    ''' DressFrontWaistPleats, and no hem test, body-side switch or layer change is made.
    ''' </summary>
    Sub DressFrontWaistDarts()

        If udtStyle.FWaistPleats Then
            DressFrontWaistPleats()
            Exit Sub
        End If
        ' There is no GetSkirtFinLength call; the waist height comes from udtSetting.FinLength.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = udtSetting.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
        Dim dSideFtWsptDart As Double
        ' The torso-dart width is used only to place the right edge. The waist dart keeps the
        ' right edge a torso dart would have and its width runs leftward from there. Example:
        ' excess 3, two torso darts and three waist darts put the right edge at apex X + 0.75; the
        ' waist dart is 1 wide, so its left edge is at apex X - 0.25.
        dSideFtWsptDart = GetFrontDartWidth(FWaist, FHip)
        ' This call must come second. Both functions write FWDart, so this order leaves FWDart
        ' holding the waist-dart width.
        FWDart = GetFrontWaistDartWidth(FWaist, FHip)
        If FWDart < 0.125 Then Exit Sub

        WaistRightDart.X = FUDartPoint.X + (dSideFtWsptDart / 2)
        WaistLeftDart.X = WaistRightDart.X - FWDart
        ' The midpoint is taken while the waist ends still hold their old Y. Only its X is kept,
        ' because its Y is set to the dart-end height just below.
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        WaistLeftDart.Y = udtSetting.FinLength
        WaistRightDart.Y = udtSetting.FinLength
        ' Example: FinLength 20 and LFDartLength 5 put the dart end at Y 15, straight below the
        ' midpoint of the waist ends.
        WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength

        ' Legs run from the dart end up to each waist end, and the centre line runs from waist
        ' height down to the dart end.
        DrawDartLeg(WaistDartCenter, WaistRightDart)
        DrawDartLeg(WaistDartCenter, WaistLeftDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Dim dTopDist As Double
        ' The spacing is a centre-to-centre step along the waist. Counts outside 2 to 4 leave it
        ' at 0 and draw only the first dart.
        Select Case udtStyle.NumFWaistDarts
            Case 2
                dTopDist = 2.25
            Case 3
                dTopDist = 1.75
            Case 4
                dTopDist = 1.25
        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                ' Both ends move by dTopDist toward negative X, so the width stays FWDart.
                ' Example: FWDart 1 and two darts leave 1.25 of waist between the darts.
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                ' Each further waist dart ends 0.25 higher than the one before (+0.25, +0.5,
                ' +0.75). With LFDartLength 5 the darts are 5, 4.75, 4.5 and 4.25 long.
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.25

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)
            Case Else

        End Select


        Select Case udtStyle.NumFWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.5

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.75

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Back waist darts for a dress, hanging from udtSetting.FinLength to a point LBDartLength
    ''' below. The first is centred on the back apex, and up to three more are placed by gap toward
    ''' positive X, each 0.25 shorter. Pleats hand off to DressBackWaistPleats.
    ''' </summary>
    Sub DressBackWaistDarts()
        Dim dTopDist As Double

        If udtStyle.BWaistPleats Then
            DressBackWaistPleats()
            Exit Sub
        End If
        Dim dFillmentSpace As Double
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetEmpireFinLength(CfWaistPt.Y, CbWaistPt.Y)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        dFillmentSpace = (udtMeas.Cf / 3) * 2
        ' The back waist-dart width is split by NumBWaistDarts, with no shaped-back +1 here.
        ' Example: BHip 9, BWaist 6.25 and one dart give 2.
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        If BWDart < 0.125 Then Exit Sub

        ' Example: apex X -12 and BWDart 2 give waist ends at -13 and -11 on FinLength.
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = udtSetting.FinLength
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = udtSetting.FinLength
        ' The dart point lies straight below the back apex at FinLength - LBDartLength.
        WaistDartCenter.X = BUDartPoint.X
        WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength

        ' The right leg, the centre line and the left leg all meet at the dart end straight below
        ' the apex.
        DrawDartLeg(WaistDartCenter, WaistRightDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistLeftDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        DrawDartLeg(WaistDartCenter, WaistLeftDart)
        ' Counts outside 2 to 4 leave dTopDist at 0 and draw only the first back waist dart.
        Select Case udtStyle.NumBWaistDarts
            Case 2
                dTopDist = 2
            Case 3
                dTopDist = 1.5
            Case 4
                dTopDist = 1
        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                ' The extra back waist darts are spaced by gap, not by centre. Example: BWDart 1
                ' and two darts put the second dart from apex X + 2.5 to apex X + 3.5.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                ' Each further back dart ends 0.25 higher than the one before, as on the front.
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.25

                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select


        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                ' The third back dart starts dTopDist past the second dart's right end.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2)
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.5
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

            Case Else

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 4
                ' Only count 4 draws this fourth back dart, which is 0.75 shorter than the first.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.75

                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Pleat form of DressFrontWaistDarts, with the same placement and stepping. Each pleat's sides
    ''' drop straight down from its waist ends to the pleat-end height instead of meeting at a
    ''' point.
    ''' </summary>
    Sub DressFrontWaistPleats()
        Dim dTopDist As Double

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = udtSetting.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
        Dim dSideFtWsptDart As Double
        ' The torso width is read first and the waist width last, so FWDart ends as the waist
        ' width, as in DressFrontWaistDarts.
        dSideFtWsptDart = GetFrontDartWidth(FWaist, FHip)
        FWDart = GetFrontWaistDartWidth(FWaist, FHip)
        If FWDart < 0.125 Then Exit Sub

        ' The pleat's right edge is placed where the dart's would be, and its width runs toward
        ' negative X.
        WaistRightDart.X = FUDartPoint.X + (dSideFtWsptDart / 2)
        WaistLeftDart.X = WaistRightDart.X - FWDart
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        WaistLeftDart.Y = udtSetting.FinLength
        WaistRightDart.Y = udtSetting.FinLength
        WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength

        ' The pleat sides are vertical lines from each waist end down to the dart-end height;
        ' nothing converges on a point.
        dpP0.X = WaistRightDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistRightDart)

        dpP0.X = WaistLeftDart.X
        DrawDartLeg(dpP0, WaistLeftDart)

        ' The centre line runs from waist height down to the pleat-end height at the midpoint X.
        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Select Case udtStyle.NumFWaistDarts
            Case 2
                dTopDist = 2.25
            Case 3
                dTopDist = 1.75
            Case 4
                dTopDist = 1.25
        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                ' Extra pleats step by dTopDist toward negative X, and each side line is 0.25
                ' shorter than the last.
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.25

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select


        Select Case udtStyle.NumFWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.5

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.75

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Pleat form of DressBackWaistDarts: vertical sides from each waist end down to the pleat-end
    ''' height, with a centre line between them.
    ''' </summary>
    Sub DressBackWaistPleats()
        Dim dTopDist As Double

        Dim dFillmentSpace As Double
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetEmpireFinLength(CfWaistPt.Y, CbWaistPt.Y)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        dFillmentSpace = (udtMeas.Cf / 3) * 2
        ' The width comes from NumBWaistDarts, with no shaped-back +1.
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        If BWDart < 0.125 Then Exit Sub

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = udtSetting.FinLength
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = udtSetting.FinLength
        WaistDartCenter.X = BUDartPoint.X
        WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength

        ' The sides are vertical, from each waist end down to the pleat-end height, LBDartLength
        ' below the waist.
        dpP0.X = WaistRightDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistRightDart)

        dpP0.X = WaistLeftDart.X
        DrawDartLeg(dpP0, WaistLeftDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Select Case udtStyle.NumBWaistDarts
            Case 2
                dTopDist = 2
            Case 3
                dTopDist = 1.5
            Case 4
                dTopDist = 1
        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                ' Extra back pleats start dTopDist past the previous right end.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.25
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select


        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2)
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.5
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.75
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The waist-only darts hang from the caller's CfWaistPt.Y. That point is passed by value and
    ''' hides the module field of the same name.
    ''' </summary>
    Sub JumpsuitFrontWaistDarts(CfWaistPt As Point2d)

        If udtStyle.FWaistPleats Then
            JumpsuitFrontWaistPleats(CfWaistPt)
            Exit Sub
        End If

        ' There is no length call; the waist height is the caller's CfWaistPt.Y.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = udtSetting.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        Dim dSideFtWsptDart As Double
        dSideFtWsptDart = GetFrontDartWidth(FWaist, FHip)
        FWDart = GetFrontWaistDartWidth(FWaist, FHip)
        If FWDart < 0.125 Then Exit Sub

        ' As in the dress routine, the right edge comes from the torso-dart width, and FWDart,
        ' read last, is the waist-dart width.
        WaistRightDart.X = FUDartPoint.X + (dSideFtWsptDart / 2)
        WaistLeftDart.X = WaistRightDart.X - FWDart
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        WaistLeftDart.Y = CfWaistPt.Y
        WaistRightDart.Y = CfWaistPt.Y
        ' Example: CfWaistPt.Y 0 and LFDartLength 5 put the first dart end at -5, and the extra
        ' darts end at -4.75, -4.5 and -4.25.
        WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength

        DrawDartLeg(WaistDartCenter, WaistRightDart)
        DrawDartLeg(WaistDartCenter, WaistLeftDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Dim dTopDist As Double
        Select Case udtStyle.NumFWaistDarts
            Case 2
                dTopDist = 2.25
            Case 3
                dTopDist = 1.75
            Case 4
                dTopDist = 1.25
        End Select

        ' Extra darts step by dTopDist toward negative X.
        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.25

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.5
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.75

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The back darts hang from the caller's CbWaistPt.Y, a copy that hides the module field of the
    ''' same name.
    ''' </summary>
    Sub JumpsuitBackWaistDarts(CbWaistPt As Point2d)
        Dim dTopDist As Double

        If udtStyle.BWaistPleats Then
            JumpsuitBackWaistPleats(CbWaistPt)
            Exit Sub
        End If

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' The width comes from NumBWaistDarts with no shaped-back +1, and a width under 0.125
        ' exits before anything is drawn.
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        If BWDart < 0.125 Then Exit Sub
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = CbWaistPt.Y
        ' The midpoint gives the dart-end X, straight below the apex; its Y is replaced on the
        ' next line.
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(WaistDartCenter, WaistRightDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistLeftDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        DrawDartLeg(WaistDartCenter, WaistLeftDart)

        Select Case udtStyle.NumBWaistDarts
            Case 2
                dTopDist = 2
            Case 3
                dTopDist = 1.5
            Case 4
                dTopDist = 1
        End Select


        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                ' Extra back darts start dTopDist past the previous right end.
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.25
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2)
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.5
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.75
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Pleat form of JumpsuitFrontWaistDarts, hanging from the caller's CfWaistPt.Y, with vertical
    ''' sides down to LFDartLength below it.
    ''' </summary>
    Sub JumpsuitFrontWaistPleats(CfWaistPt As Point2d)
        Dim dTopDist As Double

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        If udtGlobal.BodyType = eBodyType.Adult_Female Then
            BustCupAdjustment(BustAdj)
        End If
        FSideWaist.X = -(FHip - 0.75)
        ' Here the side waist takes the caller's CfWaistPt.Y, whereas JumpsuitFrontWaistDarts uses
        ' FinLength.
        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = -FHip
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        Dim dSideFtWsptDart As Double
        dSideFtWsptDart = GetFrontDartWidth(FWaist, FHip)
        FWDart = GetFrontWaistDartWidth(FWaist, FHip)
        If FWDart < 0.125 Then Exit Sub

        WaistRightDart.X = FUDartPoint.X + (dSideFtWsptDart / 2)
        WaistLeftDart.X = WaistRightDart.X - FWDart
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        WaistLeftDart.Y = CfWaistPt.Y
        WaistRightDart.Y = CfWaistPt.Y
        WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength

        ' The pleat sides are vertical, from each waist end down to the pleat-end height.
        dpP0.X = WaistRightDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistRightDart)

        dpP0.X = WaistLeftDart.X
        DrawDartLeg(dpP0, WaistLeftDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Select Case udtStyle.NumFWaistDarts
            Case 2
                dTopDist = 2.25
            Case 3
                dTopDist = 1.75
            Case 4
                dTopDist = 1.25
        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.25

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.5

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 4
                WaistLeftDart.X = WaistLeftDart.X - dTopDist
                WaistRightDart.X = WaistRightDart.X - dTopDist
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.75

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Pleat form of JumpsuitBackWaistDarts, hanging from the caller's CbWaistPt.Y, with extra
    ''' pleats placed by gap toward positive X.
    ''' </summary>
    Sub JumpsuitBackWaistPleats(CbWaistPt As Point2d)
        Dim dTopDist As Double

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' A width under 0.125 exits before anything is drawn.
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        If BWDart < 0.125 Then Exit Sub

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = CbWaistPt.Y
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength

        ' The sides are vertical, from each waist end down to LBDartLength below the caller's
        ' waist height.
        dpP0.X = WaistRightDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistRightDart)

        dpP0.X = WaistLeftDart.X
        DrawDartLeg(dpP0, WaistLeftDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Select Case udtStyle.NumBWaistDarts
            Case 2
                dTopDist = 2
            Case 3
                dTopDist = 1.5
            Case 4
                dTopDist = 1
        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.25
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2)
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.5
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 4
                WaistLeftDart.X = WaistRightDart.X + dTopDist
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.75
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Width of one front torso dart. It is the hip-to-waist excess, less the 0.75 already taken in
    ''' at the side seam (FSideWaist sits at FHip - 0.75), shared evenly among NumFTorsoDarts. It
    ''' writes the module field FWDart as well as returning it. A count outside 0 to 4 matches no
    ''' case and returns whatever FWDart held before. A count of 0 gives 0, which every caller's
    ''' 0.125 test turns into an early exit.
    ''' </summary>
    Function GetFrontDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double
        ' A negative excess is not guarded against here: hips narrower than FWaist + 0.75 give a
        ' negative width, which fails the 0.125 test wherever a caller applies it.
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                FWDart = 0
            Case 1
                FWDart = (FHip - 0.75 - FWaist)
            Case 2
                FWDart = (FHip - 0.75 - FWaist) / 2
            Case 3
                FWDart = (FHip - 0.75 - FWaist) / 3
            Case 4
                FWDart = (FHip - 0.75 - FWaist) / 4
        End Select
        ' The halving comes after the split. Example: FHip 10, FWaist 7.25 and two darts give (10
        ' - 0.75 - 7.25) / 2 = 1, and WaistFit 2 makes that 0.5.
        If udtStyle.WaistFit = 2 Then FWDart = FWDart / 2
        GetFrontDartWidth = FWDart
    End Function

    ''' <summary>
    ''' Same rule as GetFrontDartWidth, but split by NumFWaistDarts, the count for waist-only darts.
    ''' It also overwrites the module field FWDart.
    ''' </summary>
    Function GetFrontWaistDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double
        ' Example: an excess of 3 with three waist darts gives 1 each, and WaistFit 2 makes that
        ' 0.5.
        Select Case udtStyle.NumFWaistDarts
            Case 0
                FWDart = 0
            Case 1
                FWDart = (FHip - 0.75 - FWaist)
            Case 2
                FWDart = (FHip - 0.75 - FWaist) / 2
            Case 3
                FWDart = (FHip - 0.75 - FWaist) / 3
            Case 4
                FWDart = (FHip - 0.75 - FWaist) / 4
        End Select
        If udtStyle.WaistFit = 2 Then FWDart = FWDart / 2
        GetFrontWaistDartWidth = FWDart
    End Function

    ''' <summary>
    ''' Back counterpart of GetFrontDartWidth, split by NumBTorsoDarts. It overwrites the module
    ''' field BWDart, and a count outside 0 to 4 returns BWDart's previous value.
    ''' </summary>
    Function GetBackDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double
        ' Example: BHip 9, BWaist 7.25 and two darts give 0.5 per dart.
        Select Case udtStyle.NumBTorsoDarts
            Case 0
                BWDart = 0
            Case 1
                BWDart = (BHip - 0.75 - BWaist)
            Case 2
                BWDart = (BHip - 0.75 - BWaist) / 2
            Case 3
                BWDart = (BHip - 0.75 - BWaist) / 3
            Case 4
                BWDart = (BHip - 0.75 - BWaist) / 4
        End Select
        If udtStyle.WaistFit = 2 Then BWDart = BWDart / 2
        GetBackDartWidth = BWDart
    End Function

    ''' <summary>
    ''' Back waist-only width, split by NumBWaistDarts. It overwrites BWDart in the same way.
    ''' </summary>
    Function GetBackWaistDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double
        ' Example: BHip 9, BWaist 6.25 and four waist darts give 0.5 each.
        Select Case udtStyle.NumBWaistDarts
            Case 0
                BWDart = 0
            Case 1
                BWDart = (BHip - 0.75 - BWaist)
            Case 2
                BWDart = (BHip - 0.75 - BWaist) / 2
            Case 3
                BWDart = (BHip - 0.75 - BWaist) / 3
            Case 4
                BWDart = (BHip - 0.75 - BWaist) / 4
        End Select
        If udtStyle.WaistFit = 2 Then BWDart = BWDart / 2
        GetBackWaistDartWidth = BWDart
    End Function

End Module
