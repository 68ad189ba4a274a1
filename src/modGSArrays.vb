''' <summary>
''' Builds an ordered list of sewing step names for a guide sheet, then turns that list into text.
''' Each Fill routine reads the selected style from the shared udtStyle and udtStyleText records.
''' Where a new list starts, it resets the shared counter giArrayCounter to -1, then appends names
''' to gsStepList by raising the counter before each write, and the GetGS helpers it calls run
''' within that same sequence. The dart and princess flags at module scope are set while filling and
''' read again while writing. A GuideSheetSteps wrapper then hands sBodyText to
''' WriteGuideSheetSteps, which walks the list from index 0, so a Fill routine must run before its
''' writer.
''' </summary>
Module modGSArrays
    ''' <summary>
    ''' These flags live at module scope, so they keep their values between calls. Each Fill routine
    ''' reads them after calling SetUpperDarts or SetLowerDarts. FillActivewearStepsArray skips that
    ''' call for some styles, so it clears the upper dart flags first.
    ''' </summary>
    Dim bMakeDarts As Boolean = False
    Dim bMakePrincess As Boolean = False
    Dim bBMakeDarts As Boolean = False
    Dim bBMakePrincess As Boolean = False
    ''' <summary>
    ''' The lower flags go to SetLowerDarts in the dress skirt, pants and skirt routines.
    ''' WriteGuideSheetSteps reads the front and back dart pair again for the waist dart step, and
    ''' reads bBMakeLowerDarts alone for the trouser pleat step.
    ''' </summary>
    Dim bMakeLowerDarts As Boolean = False
    Dim bBMakeLowerDarts As Boolean = False
    Dim bMakeLowerPrincess As Boolean = False
    Dim bBMakeLowerPrincess As Boolean = False

    ''' <summary>
    ''' Builds a fresh list for tops and dresses in sewing order. The order is pockets, center
    ''' pleats and seams, kick pleat, darts and princess seams, yokes, then lower-body steps for a
    ''' waist-seamed dress or jumpsuit. After those come the waistline join, the steps for the upper
    ''' style and, last, buttons. Only garment types 3 and 5 pull lower-body steps into this list.
    ''' </summary>
    Friend Sub FillTopStepsArray()

        ' Clearing the center seam flags first stops values left by an earlier garment from
        ' carrying into this one.
        gbGSFCenterSeam = False
        gbGSBCenterSeam = False
        ' The counter points at the last filled slot, so -1 means empty; each add raises it and
        ' then writes, which puts the first step at index 0. The new arrays hold indexes 0 to 100,
        ' which is 101 slots, so an add past index 100 throws IndexOutOfRangeException.
        giArrayCounter = -1

        gsStepList = New String(100) {}
        gbPrintStepList = New Boolean(100) {}

        ' The four upper flags handed to SetUpperDarts are the ones tested below for the dart and
        ' princess steps. The dart pair is passed on again when WriteGuideSheetSteps writes Sew
        ' Upper Darts.
        Call SetUpperDarts(bMakeDarts, bMakePrincess, bBMakeDarts, bBMakePrincess)
        gbShirtSleeve = GetGSShirtSleeve()
        ' gbGSIsSeamHem starts False for every top. Only the seam-hem styles further down turn it
        ' on, and they do so before their hem call.
        gbGSIsSeamHem = False

        ' Pockets go in first, so pocket steps head the list ahead of pleats and seams.
        ' FillPocketArrays continues from the counter that was just reset; it does not start a new
        ' list.
        FillPocketArrays()

        If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Center Pleats"
        End If

        If udtStyle.TrainStyle = 2 Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
        End If

        ' The ElseIf adds the kick pleat step at most once. If UClosure is 0 and a front kick
        ' pleat is set, the back pair is never tested, so a garment that qualifies on both sides
        ' still gets a single step.
        If udtStyle.UClosure = 0 And udtStyle.FKickPleat Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Sheath Kick Pleat"
        ElseIf udtStyle.BClosure = 0 And udtStyle.BKickPleat Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Sheath Kick Pleat"
        End If

        ' Either the front or the back flag alone adds the step, and the writer later receives
        ' both flags.
        If bMakeDarts Or bBMakeDarts Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Upper Darts"
        End If

        If bMakePrincess Or bBMakePrincess Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Princess Seams"
        End If

        ' The front yoke flag, the back yoke flag, or the Yoked and Dress Shirt styles each lead
        ' to the same single yoke step. None of them adds a second one.
        If udtStyle.FYoke = True Or udtStyle.BYoke Or udtStyleText.UStyle = "Yoked" Or
            udtStyleText.UStyle = "Dress Shirt" Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Yoke Seams"
        End If

        ' gbGSWaistSeam is only read here and must already be set for types 3 and 5 to gain
        ' lower-body steps. For example, type 3 with the flag on and LStyle Gathered appends any
        ' dart or gore steps and then Sew Gathers, ahead of the waistline steps below. The Peplum
        ' branch sets the flag only later, so that assignment adds no skirt steps to this list.
        If gbGSWaistSeam And giGarmentType = 3 Then
            Call FillDressSkirtStepsArray()
        End If

        If gbGSWaistSeam And giGarmentType = 5 Then
            Call FillJumpsuitPantsStepsArray()
        End If

        ' ULength chooses the join. A value of 2 adds the midriff step; 1, 3 or 4 add the bodice
        ' waistline unless LStyle is Draped; any other value adds neither. Example: type 5,
        ' ULength 3 and LStyle Straight give Sew Bodice Waistline right after the jumpsuit pants
        ' steps.
        If giGarmentType = 3 Or giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case 2
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Midriff"
                Case 1, 3, 4
                    If udtStyleText.LStyle <> "Draped" Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                    End If
            End Select
        End If

        ' The upper style chooses the body steps. Each named style takes a fixed sequence and
        ' bypasses the general path under Case Else, so a style added here must list every helper
        ' it needs itself, including the hem call.
        Select Case udtStyleText.UStyle
            Case "Asymmetry"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Asymmetry Dress"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Armholes"
                ' Asymmetry skips the closure, shoulder seam and sideseam helpers entirely; its
                ' two literal steps come first and only the hem goes through a helper.
                Call GetGSHem()

            Case "Classic Vest"
                ' Classic Vest adds a zipper step only when UClosure is 3, then its own step, and
                ' calls no seam, neckline or hem helper.
                If udtStyle.UClosure = 3 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                End If
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Classic Vest"

            Case "Drawstring Top"
                Call GetGSShoulderSeams()
                Call GetGSSideseams()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                Call GetGSHem()

            ' Dress Shirt already gained the yoke step through its UStyle test above. Here the
            ' center back seam comes first, and gbGSIsSeamHem is True by the time GetGSHem runs.
            Case "Dress Shirt"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Center Back Seam"
                Call GetGSClosures()
                Call GetGSShoulderSeams()
                Call GetGSSideseams()
                ' The collar helper is called only when CollarStyle is above zero. This same test
                ' guards every collar call in the module.
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSSleeves()
                gbGSIsSeamHem = True
                Call GetGSHem()

            Case "Jumper"
                Call GetGSClosures()
                Call GetGSShoulderSeams()
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSNecklines()
                Call GetGSSideseams()
                Call GetGSHem()

            Case "Pareo"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pareo"

            ' This assignment comes after the lower-body test above, so it adds nothing to the
            ' current list. The shared flag stays True for whatever reads it afterwards.
            Case "Peplum", "Peplum Vest"
                gbGSWaistSeam = True
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Peplum"
                Call GetGSClosures()
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSNecklines()
                Call GetGSSleeves()
                If udtStyle.Lining = 2 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Classic Lining"
                End If

                ' The four peplum styles listed get no clean-finish hem step, and any other
                ' PeplumStyle value gets it. Peplum never calls GetGSHem, so the hem is either
                ' this literal step or nothing.
                Select Case udtStyleText.PeplumStyle
                    Case "Waistband", "Split", "Graduated", "Petal"
                    Case Else
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                End Select

            ' Roo Top adds its clean-finish hem before the shoulder and sideseam helpers, so in
            ' the written sheet the hem precedes those seams. The neckline and armhole finishes
            ' follow them.
            Case "Roo Top"
                '2138
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Roo Top"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                Call GetGSShoulderSeams()
                Call GetGSSideseams()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Armholes"

            Case "Slip Neck Halter"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Slip Neck Halter"

            ' Strapless puts the sundress strap step between the closure helper and the sideseams.
            ' It never calls the shoulder seam or sleeve helpers.
            Case "Strapless"
                Call GetGSClosures()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Make Sundress Straps"
                Call GetGSSideseams()
                Call GetGSNecklines()
                Call GetGSHem()

            Case "Tie Top"
                Call GetGSClosures()
                Call GetGSSideseams()
                Call GetGSNecklines()
                Call GetGSHem()

            Case "Twist"
                '2534
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Twist Top"
                Call GetGSClosures()
                Call GetGSSleeves()
                Call GetGSHem()

            ' The general path runs in this order: halter ties and surplice belt, closures, the
            ' seam and neckline block, sleeves, the seam-hem choice, trench coat, lining, belt,
            ' and finally the hem helper.
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Halter", "Slip Neck Halter"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Make Halter Ties"
                End Select

                ' FNeckline 13 or the Wrap Dress style adds the surplice belt step before the
                ' closures. A Wrap Dress also gets Sew Belt near the end, so it receives both belt
                ' steps.
                If udtStyle.FNeckline = 13 Or udtStyleText.UStyle = "Wrap Dress" Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Make Surplice Belt"
                End If

                Call GetGSClosures()

                ' For FNeckline 12, 14, 38, 39 and 57 this block asks for necklines and then
                ' sideseams, and skips the shoulder seam and collar helpers. Every other value
                ' takes the longer path, which starts with shoulder seams.
                Select Case udtStyle.FNeckline
                    Case 12, 14, 38, 39, 57
                        Call GetGSNecklines()
                        Call GetGSSideseams()

                    Case Else
                        Call GetGSShoulderSeams()

                        ' The strap styles ask for sideseams before the strap step and are left
                        ' out of the later sideseam call, so sideseams are requested once on
                        ' either path. A Strapped style with a SleeveStyle above 0 also gets a
                        ' bound neckline after the straps.
                        Select Case udtStyleText.UStyle
                            Case "Ballet", "Sundress", "Strapped", "Spaghetti Strap"
                                Call GetGSSideseams()
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Make Straps"
                                Select Case udtStyleText.UStyle
                                    Case "Strapped"
                                        If udtStyle.SleeveStyle > 0 Then
                                            giArrayCounter = giArrayCounter + 1
                                            gsStepList(giArrayCounter) = "Sew Bound Neckline"
                                        End If
                                End Select
                        End Select

                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()

                        Select Case udtStyleText.UStyle
                            Case "Ballet", "Sundress", "Strapped", "Spaghetti Strap"
                            Case Else
                                Call GetGSSideseams()
                        End Select

                End Select

                Call GetGSSleeves()

                ' gbGSIsSeamHem is set after GetGSSleeves and before GetGSHem. Because it was
                ' cleared at the start, styles not listed keep it False for their hem.
                Select Case udtStyleText.UStyle
                    Case "Caftan", "Dress Shirt", "Oversized Shirt", "Crop Top", "Cropped", "Oversized"
                        gbGSIsSeamHem = True
                End Select

                If udtStyleText.UStyle = "Trench Coat" Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Trench Coat"
                End If

                ' A Lining value of 2 adds the classic lining step after the body steps, ahead of
                ' any belt and the hem.
                If udtStyle.Lining = 2 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Classic Lining"
                End If

                If udtStyleText.UStyle = "Wrap Dress" Then
                    '2539
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Belt"
                End If

                Call GetGSHem()

        End Select

        ' Whichever branch ran, UClosure 1, 2 or 8, or BClosure 3, adds the button step at the
        ' very end, after every seam and hem step in the list.
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Or udtStyle.UClosure = 8 Or udtStyle.BClosure = 3 Then
            '2292
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Attach Buttons"
        End If

    End Sub

    ''' <summary>
    ''' Appends skirt steps into the list that is already being built and never resets the counter.
    ''' The front and back lower dart and princess flags are tested here, as in the pants and skirt
    ''' routines.
    ''' </summary>
    Friend Sub FillDressSkirtStepsArray()

        ' The flags given to SetLowerDarts are the ones tested right below, and the writer reads
        ' them again when it handles Sew Waist Darts.
        Call SetLowerDarts(bMakeLowerDarts, bMakeLowerPrincess, bBMakeLowerDarts, bBMakeLowerPrincess)

        If bMakeLowerDarts Or bBMakeLowerDarts Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Waist Darts"
        End If

        If bMakeLowerPrincess Or bBMakeLowerPrincess Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Gored Skirt Seams"
        End If

        ' Each lower style adds at most one step, except Draped. Draped adds shoulder seams,
        ' sideseams and the draped skirt as three literal steps, which pairs with the top routine
        ' leaving out the bodice waistline for Draped. A style not listed adds nothing beyond the
        ' dart and gore steps above.
        Select Case udtStyleText.LStyle
            Case "Asymmetrical"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Asymmetrical Skirt"
            Case "Trouser Pleats"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Trouser Pleats"
            Case "Box Pleats"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Box Pleats"
            Case "Chevron"
                '2114
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Chevron Skirt"
            Case "Draped"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                '2154
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Sideseams"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Draped Skirt"
            Case "Eight Panel", "Panel"
                '2159
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Eight Panel Skirt"
            Case "Flounced"
                '2166
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Flounced Skirt"
            Case "Gathered"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Gathers"
            Case "Gored", "Straight Gored", "Flared Gored"
                '2532
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Gored Skirt Seams"
            Case "Inset Hem"
                ' Only an InsetPleats value of Back Panel adds a step; Side Panel and any other
                ' value add none.
                Select Case udtStyleText.InsetPleats
                    Case "Side Panel"
                    Case "Back Panel"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Inset Panel Skirt"
                End Select
            Case "Knife Pleats"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Knife Pleats Skirt"
            Case "Slinky"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Slinky Skirt"
            Case "Tiered"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Tiered Skirt"
            Case "Wrap"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Wrap Skirt"
            Case "Yoked"
                '2538
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Waist Yokes"
        End Select

    End Sub

    ''' <summary>
    ''' Appends pants-style steps to a list that is already being built and never resets the
    ''' counter, so the caller must have started the list. It adds no darts, closures, waistline or
    ''' hem. Its second Select only sets gbGSIsSeamHem.
    ''' </summary>
    Friend Sub FillJumpsuitPantsStepsArray()

        Select Case udtStyleText.LStyle
            Case "Bike Pants"
                '2337
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Bike Pants Padding"
            Case "Chevron"
                '2344
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Chevron Pants"
            Case "Gathered"
                '2176
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Gathers"
            ' 12 Gore, Side Panel and Princess share the gored seam step, which the writer sends
            ' to the same routine that handles gored skirts.
            Case "12 Gore", "Side Panel", "Princess"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Gored Skirt Seams"
            Case "Ruched"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Ruching"
            Case "Puzzle"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Puzzle Pants"
            Case "Tiered"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Tiered Pants"
        End Select

        ' Both callers clear gbGSIsSeamHem before they call this routine and run their hem helper
        ' after it, so the True set here is still in place when the hem is decided.
        Select Case udtStyleText.LStyle
            Case "Booty Shorts", "Briefs", "Panel", "Side Panel"
                gbGSIsSeamHem = True
        End Select

    End Sub

    ''' <summary>
    ''' Builds a fresh list for pants and shorts. Darts and gores come before pockets here, the
    ''' reverse of the top routine. Four lower styles return straight after their own steps, and the
    ''' rest continue through closures, skort panel, sideseams and zipper, bike padding, waistline
    ''' and hem.
    ''' </summary>
    Friend Sub FillPantsStepsArray()

        giArrayCounter = -1
        gsStepList = New String(100) {}
        ' Only the counter, the list and the seam-hem flag are reset. Unlike the top routine, the
        ' center seam flags keep whatever values they had.
        gbGSIsSeamHem = False

        Call SetLowerDarts(bMakeLowerDarts, bMakeLowerPrincess, bBMakeLowerDarts, bBMakeLowerPrincess)

        ' With either lower dart flag on, LStyle or LDarts picks one pleat or dart step. Culottes
        ' pleats need LDarts Box Pleats together with LStyle Culottes; when LStyle itself is Box
        ' Pleats the inner test fails and Sew Box Pleats is used. Example: LStyle Culottes with
        ' LDarts Box Pleats gives Sew Culotte Pleats, and LStyle Jeans with any other LDarts gives
        ' Sew Waist Darts.
        If bMakeLowerDarts Or bBMakeLowerDarts Then
            If udtStyleText.LStyle = "Box Pleats" Or udtStyleText.LDarts = "Box Pleats" Then
                If udtStyleText.LStyle = "Culottes" Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Culotte Pleats"
                Else
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Box Pleats"
                End If
            ElseIf udtStyleText.LStyle = "Trouser Pleats" Or udtStyleText.LDarts = "Trouser Pleats" Then
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Trouser Pleats"
            Else
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Waist Darts"
            End If
        End If

        If bMakeLowerPrincess Or bBMakeLowerPrincess Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Gored Skirt Seams"
        End If

        ' Pockets follow the darts and gores and come before the style's own step.
        Call FillPocketArrays()

        ' Boxers, Bloomers, Panties and String Bikini leave through Exit Sub, so none of the
        ' closure, sideseam, waistline or hem steps below are added for them. Boxers ends on a
        ' literal hem step, and Bloomers and Panties end on elastic legs.
        Select Case udtStyleText.LStyle
            Case "Boxers"
                'Length Insert Button Fly Opening
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Insert Button Fly"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Boxers"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Elastic Waist"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                Exit Sub
            Case "Bloomers"
                ' Bloomers depend on BodyType. BodyType 2 with garment type 6 gives two-piece
                ' bloomers, 2 with any other type gives infant bloomers, and any other BodyType
                ' gives the panties step. Elastic legs follow in every case.
                Select Case udtGlobal.BodyType
                    Case 2
                        If giGarmentType = 6 Then
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Two Piece Bloomers"
                        Else
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Infant Bloomers"
                        End If
                    Case Else
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Panties"
                End Select
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Elastic Legs"
                Exit Sub
            Case "Jeans"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Jeans Yoke"
            Case "Panties"
                ' Only BodyType 100 switches panties to the one-piece step.
                Select Case udtGlobal.BodyType
                    Case 100
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew One Piece Panties"
                    Case Else
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Panties"
                End Select
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Elastic Legs"
                Exit Sub
            Case "Running Shorts"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Wrap Shorts"
            Case "String Bikini"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew String Bikini Panties"
                Exit Sub
            Case "Shirred Leg"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Shirred Leg Pants"
            Case "Trousers"
                '2083
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Trouser Pleats"
        End Select

        ' Closures are requested before the skort panel and sideseams, so whatever that helper
        ' adds falls earlier in the list.
        Call GetGSPantClosures()

        ' The skort panel step comes from either the SkortPanel flag or the Skort style name; one
        ' step is added even when both apply.
        If udtStyle.SkortPanel Or udtStyleText.LStyle = "Skort" Then
            '2085
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Skort Panel"
        End If

        ' Wrap Pants swap the sideseam step for their own and never reach the zipper test. Every
        ' other style gets pant sideseams, and LClosure 5 adds the zipper after them, with an
        ' inseam placket first when gbSmallPatterns is set.
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Wrap Pants"
            Case Else
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pant Sideseams"
                If udtStyle.LClosure = 5 Then
                    'Pant Length Separating Opening
                    If gbSmallPatterns Then
                        '2281
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Inseam Placket"
                    End If
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                End If
        End Select

        ' Bike padding comes after the sideseams and any zipper and before the waistline. For
        ' example: Sew Pant Sideseams, then Sew Bike Pants Padding, then whatever the waistline
        ' helper adds.
        If udtStyleText.LStyle = "Bike Pants" Then
            '2337
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Bike Pants Padding"
        End If

        Call GetGSWaistlines()

        ' This Select is the only place in this routine that sets gbGSIsSeamHem after the reset,
        ' and it runs right before GetGSHem.
        Select Case udtStyleText.LStyle
            Case "Boxers"
                gbGSIsSeamHem = True
        End Select

        Call GetGSHem()

    End Sub

    ''' <summary>
    ''' Builds a fresh list for skirts. The order is darts and gores, pockets, center pleats, train
    ''' seam, waist yoke, one style block, and buttons last. Only the lower styles listed below get
    ''' sideseam or closure work, and no waistline or hem helper is called here.
    ''' </summary>
    Friend Sub FillSkirtsStepsArray()

        giArrayCounter = -1
        gsStepList = New String(100) {}
        gbGSIsSeamHem = False

        Call SetLowerDarts(bMakeLowerDarts, bMakeLowerPrincess, bBMakeLowerDarts, bBMakeLowerPrincess)

        ' Trouser Pleats suppress the waist dart step even with a dart flag set, and this routine
        ' adds no pleat step in its place.
        If bMakeLowerDarts Or bBMakeLowerDarts Then
            If udtStyleText.LStyle <> "Trouser Pleats" Then
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Waist Darts"
            End If
        End If

        If bMakeLowerPrincess Or bBMakeLowerPrincess Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Gored Skirt Seams"
        End If

        Call FillPocketArrays()

        If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Center Pleats"
        End If

        ' TrainStyle 2 adds a skirt center back seam here. For the same value, the top routine
        ' adds upper center seams instead.
        If udtStyle.TrainStyle = 2 Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Skirt Center Back Seam"
        End If

        ' LWaist 9 adds the waist yoke step ahead of the style block.
        If udtStyle.LWaist = 9 Then
            '2131
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Waist Yokes"
        End If

        ' The closure helper runs before the sideseams only for LClosure 3, 4, 9 or 10.
        ' SetGSLowerClosures runs after the sideseams in every block except Crossover, which
        ' always calls GetGSLowerClosures and then the waistline helper.
        Select Case udtStyleText.LStyle
            Case "Classic", "Casual", "Gored", "A-Line", "Wrap"
                Select Case udtStyle.LClosure
                    Case 3, 4, 9, 10
                        Call GetGSLowerClosures()
                End Select
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Skirt Sideseams"
                Call SetGSLowerClosures()
            Case "Crossover"
                '2368
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Crossover Skirt"
                Call GetGSLowerClosures()
                Call GetGSWaistlines()
            Case "Flounced", "Peplum"
                '2170
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Flounced Skirt"
                Select Case udtStyle.LClosure
                    Case 3, 4, 9, 10
                        Call GetGSLowerClosures()
                End Select
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Skirt Sideseams"
                Call SetGSLowerClosures()
            Case "Curved Panel"
                '2372
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Curved Panel Skirt"
                Call SetGSLowerClosures()
            ' Gathers are left out when LWaist is 3 or 10; the Not ... And Not test is True only
            ' when LWaist is neither. For example, LWaist 3 gives no gathers step but still gets
            ' the sideseams.
            Case "Gathered"
                If Not (udtStyle.LWaist = 3) And Not (udtStyle.LWaist = 10) Then
                    '2176
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Gathers"
                End If
                Select Case udtStyle.LClosure
                    Case 3, 4, 9, 10
                        Call GetGSLowerClosures()
                End Select
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Skirt Sideseams"
                Call SetGSLowerClosures()
        End Select

        ' For skirts, only LClosure 1 adds buttons; the upper closure codes that the top routine
        ' checks are not tested.
        If udtStyle.LClosure = 1 Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Attach Buttons"
        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh list for bras, corsets and shapewear from UStyle alone. It calls no pocket,
    ''' dart or other helper, so every step is a literal name. An unlisted UStyle leaves the counter
    ''' at -1, and WriteGuideSheetSteps then writes nothing.
    ''' </summary>
    Friend Sub FillFoundationStepsArray()

        giArrayCounter = -1
        gsStepList = New String(100) {}

        Select Case udtStyleText.UStyle
            Case "Underwire Bra", "Unwired Bra"
                ' Any BraLowerBand other than Partial Band gives the full band step.
                Select Case udtStyleText.BraLowerBand
                    Case "Partial Band"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Partial Band Bra"
                    Case Else
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Full Band Bra"
                End Select

            Case "Full Coverage Bra"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Full Coverage Bra"

            Case "Longline Bra"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Longline Bra"

            Case "Seamless Bra"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Seamless Bra"

            Case "Pasties"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pasties"

            Case "Decollete"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew String Bikini"

            Case "Bustier"
                '2230
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew PMV Bustier"

            ' Four corset names share one historic corset step, and the three stay names below
            ' share the Renaissance stay step.
            Case "16th Early Corset 1", "16th Early Corset 2", "17th Corset 1", "18th Corset"
                '2233
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Historic Corsets"

            Case "16th Late Corset"
                '2229
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew 16th Late Corset"

            Case "17th Corset 2"
                '2229
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew 17th Corset 2"

            Case "Corset Stay 1", "Corset Stay 2", "Renaissance Stay"
                '2260
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Renaissance Stay"

            Case "Bra Top Corset"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Bra Top Corset"

            Case "Waist Cincher"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Waist Cincher"

            Case "Teddy"
                '2950
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Teddy"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Make Straps"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Adjustable Straps"

            ' Body Shaper adds six or seven steps in a fixed order. The crotch panel needs
            ' CrotchPanel set and a LeotardLegStyle other than 5, and a StretchType above 0 swaps
            ' plain straps for elastic straps.
            Case "Body Shaper"
                '2991
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Shelf Bra"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Body Shaper"
                If udtStyle.CrotchPanel Then
                    If Not (udtStyle.LeotardLegStyle = 5) Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Crotch Panel"
                    End If
                End If
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Bodice Elastic"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Elastic Legs"
                If udtSetting.StretchType > 0 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Make Elastic Straps"
                Else
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Make Straps"
                End If
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Adjustable Straps"
        End Select

    End Sub

    ''' <summary>
    ''' Builds a fresh list for activewear tops and bodysuits. It forces Lining to 1 in the shared
    ''' style and clears the upper dart flags before the selective SetUpperDarts calls. Then come
    ''' pockets, darts and princess seams, any bodysuit pants steps, the UStyle block, and buttons
    ''' last. Style fields written here, Lining and for Sweatshirt the hemline, stay changed after
    ''' it returns.
    ''' </summary>
    Friend Sub FillActivewearStepsArray()
        ' gbShirtSleeve is cleared here and computed again after the dart setup.
        gbShirtSleeve = False
        udtStyle.Lining = 1
        giArrayCounter = -1
        gsStepList = New String(100) {}

        bMakeDarts = False
        bMakePrincess = False
        bBMakeDarts = False
        bBMakePrincess = False

        ' SetUpperDarts runs only for these bodice styles and the UStyle list below. For any other
        ' pair the dart flags stay cleared.
        Select Case udtStyleText.BodiceStyle
            Case "Classic", "Halter", "Bandeau", "Spaghetti Strap"
                Call SetUpperDarts(bMakeDarts, bMakePrincess, bBMakeDarts, bBMakePrincess)
        End Select

        Select Case udtStyleText.UStyle
            Case "Tee Shirt", "Dolman", "Panel Shirt", "Scarf Wrap"
                Call SetUpperDarts(bMakeDarts, bMakePrincess, bBMakeDarts, bBMakePrincess)
        End Select

        gbShirtSleeve = GetGSShirtSleeve()
        gbGSIsSeamHem = False

        Call FillPocketArrays()

        If bMakeDarts Or bBMakeDarts Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Upper Darts"
        End If

        ' Bandeau, Halter and Spaghetti Strap bodices get the activewear princess step name, and
        ' other bodices get Sew Princess Seams. The activewear name has no case of its own in
        ' WriteGuideSheetSteps, so the default branch writes it as a titled step.
        Select Case udtStyleText.BodiceStyle
            Case "Bandeau", "Halter", "Spaghetti Strap"
                If bMakePrincess Or bBMakePrincess Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Activewear Top Princess Seams"
                End If
            Case Else
                If bMakePrincess Or bBMakePrincess Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Princess Seams"
                End If
        End Select

        ' Only a Bodysuit with gbGSWaistSeam already on pulls in the jumpsuit pants steps; this
        ' routine never sets that flag.
        If udtStyleText.UStyle = "Bodysuit" Then
            If gbGSWaistSeam Then Call FillJumpsuitPantsStepsArray()
        End If

        ' Within Classic, the bodice style picks the block. Each block that tests ULength adds the
        ' activewear skirt step for LStyle Gored, Gathered or Slash Waist, followed by the bodice
        ' waistline, and only when ULength is above 0.
        Select Case udtStyleText.UStyle
            Case "Classic"
                Select Case udtStyleText.BodiceStyle
                    Case "Bandeau", "Halter", "Spaghetti Strap"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyleText.LStyle
                                Case "Gored", "Gathered", "Slash Waist"
                                    giArrayCounter = giArrayCounter + 1
                                    gsStepList(giArrayCounter) = "Sew Activewear Skirt"
                            End Select
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                        End If
                        ' Halter adds ties before the sideseams. Bandeau and Spaghetti Strap add
                        ' straps and adjustable straps after the top step. Neither path calls the
                        ' shoulder seam or neckline helpers.
                        Call GetGSClosures()
                        Select Case udtStyleText.BodiceStyle
                            Case "Halter"
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Make Halter Ties"
                                Call GetGSSideseams()
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Activewear Top"
                            Case "Bandeau", "Spaghetti Strap"
                                Call GetGSSideseams()
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Activewear Top"
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Make Straps"
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Adjustable Straps"
                        End Select
                        Call GetGSHem()

                    Case "Ballerina"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyleText.LStyle
                                Case "Gored", "Gathered", "Slash Waist"
                                    giArrayCounter = giArrayCounter + 1
                                    gsStepList(giArrayCounter) = "Sew Activewear Skirt"
                            End Select
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                        End If
                        ' Ballerina puts its own step between the shoulder seams and the
                        ' sideseams, then sleeves and hem.
                        Call GetGSShoulderSeams()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Ballerina"
                        Call GetGSSideseams()
                        Call GetGSSleeves()
                        Call GetGSHem()

                    Case "Raglan"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyleText.LStyle
                                Case "Gored", "Gathered", "Slash Waist"
                                    giArrayCounter = giArrayCounter + 1
                                    gsStepList(giArrayCounter) = "Sew Activewear Skirt"
                            End Select
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                        End If
                        Call GetGSShoulderSeams()
                        Call GetGSClosures()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSideseams()
                        Call GetGSHem()

                    Case "One Shoulder"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyleText.LStyle
                                Case "Gored", "Gathered", "Slash Waist"
                                    giArrayCounter = giArrayCounter + 1
                                    gsStepList(giArrayCounter) = "Sew Activewear Skirt"
                            End Select
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                        End If
                        Call GetGSClosures()
                        Call GetGSShoulderSeams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSideseams()
                        Call GetGSSleeves()
                        Call GetGSHem()

                    ' Tank finishes the armholes with a literal bound armhole step and calls no
                    ' sleeve helper.
                    Case "Tank"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyleText.LStyle
                                Case "Gored", "Gathered", "Slash Waist"
                                    giArrayCounter = giArrayCounter + 1
                                    gsStepList(giArrayCounter) = "Sew Activewear Skirt"
                            End Select
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                        End If
                        Call GetGSClosures()
                        Call GetGSShoulderSeams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSideseams()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bound Armholes"
                        Call GetGSHem()

                    Case "Classic"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyleText.LStyle
                                Case "Gored", "Gathered", "Slash Waist"
                                    giArrayCounter = giArrayCounter + 1
                                    gsStepList(giArrayCounter) = "Sew Activewear Skirt"
                            End Select
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                        End If
                        Call GetGSClosures()

                        ' With CollarStyle 0, a clean-finish neckline step takes the place of the
                        ' neckline helper on the shoulder-seam path.
                        Select Case udtStyle.FNeckline
                            Case 12, 14, 38, 39, 57
                                Call GetGSNecklines()
                                Call GetGSSideseams()
                            Case Else
                                Call GetGSShoulderSeams()
                                If udtStyle.CollarStyle > 0 Then
                                    Call GetGSCollars()
                                End If
                                If udtStyle.CollarStyle = 0 Then
                                    giArrayCounter = giArrayCounter + 1
                                    gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                                End If
                        End Select

                        Call GetGSSideseams()
                        Call GetGSSleeves()
                        Call GetGSHem()
                End Select

            ' Bike Shirt adds a sleeve seam before its own step only when SleeveStyle is above 0
            ' and gbShirtSleeve is set. It makes no sideseam or hem call.
            Case "Bike Shirt"
                Call GetGSClosures()
                Call GetGSShoulderSeams()
                If udtStyle.SleeveStyle > 0 And gbShirtSleeve Then
                    '2213
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Sleeve Seam"
                End If
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Bike Shirt"
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSNecklines()
                Call GetGSSleeves()

            ' Hoodie and Hooded Wrap set the seam-hem flag before GetGSHem, which was cleared
            ' earlier in this routine.
            Case "Hoodie"
                gbGSIsSeamHem = True
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Hoodie"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Sleeve Seam"
                Call GetGSSleeves()
                Call GetGSHem()

            Case "Hooded Wrap"
                gbGSIsSeamHem = True
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Hooded Wrap"
                Call GetGSSleeves()
                Call GetGSHem()

            ' Panel Shirt adds Sew Upper Darts itself. When that step is written, the writer uses
            ' whatever dart flags SetUpperDarts left, since Panel Shirt is in the UStyle list that
            ' calls it.
            Case "Panel Shirt"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Upper Darts"
                Call GetGSClosures()
                Call GetGSShoulderSeams()
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSNecklines()
                Call GetGSSleeves()
                Call GetGSHem()

            Case "Sports Top"
                Call GetGSShoulderSeams()
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSNecklines()
                Call GetGSSideseams()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Bound Armholes"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"

            Case "Warm Up"
                Call GetGSShoulderSeams()
                Call GetGSClosures()
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSNecklines()
                Call GetGSSideseams()
                Call GetGSHem()

            Case "Sweatshirt"
                Call GetGSClosures()
                Call GetGSShoulderSeams()
                If udtStyle.CollarStyle > 0 Then
                    Call GetGSCollars()
                End If
                Call GetGSNecklines()
                Call GetGSSideseams()
                ' Sweatshirt overwrites HemlineTreatment with code 8 and the text Ribbing before
                ' the hem call, and both values stay in the shared style afterwards.
                udtStyle.HemlineTreatment = 8
                udtStyleText.HemlineTreatment = "Ribbing"
                Call GetGSHem()

            ' Yoga Top and Wrap Shirt add one step and call no helper, so they get no closure,
            ' seam or hem steps beyond pockets and darts.
            Case "Yoga Top", "Wrap Shirt"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Yoga Top"

            ' Any other UStyle adds the bodice waistline for a ULength above 0, then closures, the
            ' neckline block, sideseams, sleeves and hem.
            Case Else
                If udtStyle.ULength > 0 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                End If
                Call GetGSClosures()

                Select Case udtStyle.FNeckline
                    Case 12, 14, 38, 39, 57
                        Call GetGSNecklines()
                    Case Else
                        Call GetGSShoulderSeams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        If udtStyle.CollarStyle = 0 Then
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                        End If
                End Select

                Call GetGSSideseams()
                Call GetGSSleeves()
                Call GetGSHem()
        End Select

        ' Activewear adds buttons for UClosure 1 or 8 or BClosure 3. UClosure 2, which adds
        ' buttons in the top routine, does not add them here.
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 8 Or udtStyle.BClosure = 3 Then
            '2292
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Attach Buttons"
        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh list for swimwear. It writes fixed values into the shared style (Lining 2,
    ''' ShelfBra False) and clears gbGSWaistSeam. The princess step comes from FDarts, not from
    ''' SetUpperDarts. Then the UStyle block follows, and elastic and adjustable straps come last
    ''' for Bandeau and Spaghetti Strap bodices. No pocket, closure or hem helper is called.
    ''' </summary>
    Friend Sub FillSwimwearStepsArray()

        bMakePrincess = False
        udtStyle.Lining = 2
        udtStyle.ShelfBra = False
        giArrayCounter = -1
        gsStepList = New String(100) {}

        gbGSWaistSeam = False

        ' Any FDarts value above 0 turns on the front princess flag, which the next tests read.
        If udtStyle.FDarts > 0 Then bMakePrincess = True

        If udtStyle.Lining = 2 Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Attach Swimwear Lining"
        End If

        If bMakePrincess Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Princess Seams"
        End If

        If udtStyle.ShelfBra Then
            Select Case udtStyleText.BodiceStyle
                Case "Cut Out", "Plunge"
                Case Else
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Shelf Bra"
            End Select
        End If

        Select Case udtStyleText.UStyle
            Case "Maillot"
                ' ULength 1 or 3 together with LDarts above 0 adds panty princess seams ahead of
                ' the bodice step. Tankini uses the same test.
                If udtStyle.ULength = 3 Or udtStyle.ULength = 1 Then
                    If udtStyle.LDarts > 0 Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Panty Princess Seams"
                    End If
                End If

                ' Cut Out, Tank, One Shoulder and Plunge all use Sew Tank, and Flounced adds three
                ' skirted leotard steps. A bodice not listed adds no bodice step.
                Select Case udtStyleText.BodiceStyle
                    Case "Cut Out"
                        '2923
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tank"
                    Case "Ballerina"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Ballerina Swimsuit"
                    Case "Tank", "One Shoulder", "Plunge"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tank"
                    Case "Flounced"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Leotard Skirt"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Skirted Leotard Seams"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Skirted Leotard Waistline"
                    Case "Bandeau", "Halter", "Spaghetti Strap"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bandeau"
                    Case "Inset Bra Top"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Inset Bra Top"
                End Select

                If udtStyle.CrotchPanel Then
                    If Not (udtStyle.LeotardLegStyle = 5) Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Crotch Panel"
                    End If
                End If

                ' Every Maillot gets bodice elastic, then either the tights hem for
                ' LeotardLegStyle 5 or elastic legs for any other value.
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Bodice Elastic"
                If udtStyle.LeotardLegStyle = 5 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Tights Hem"
                Else
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Elastic Legs"
                End If

            Case "Tankini"
                If udtStyle.ULength = 3 Or udtStyle.ULength = 1 Then
                    If udtStyle.LDarts > 0 Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Panty Princess Seams"
                    End If
                End If

                Select Case udtStyleText.BodiceStyle
                    Case "Ballerina"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Ballerina Swimsuit"
                    Case "Tank", "One Shoulder"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tank"
                    Case "Bandeau", "Halter", "Spaghetti Strap"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bandeau"
                End Select

                ' Shorty brings its own waistband and hem steps, and String Bikini its own panties
                ' step. Both are kept out of the elastic leg step below, and so is LeotardLegStyle
                ' 5.
                Select Case udtStyleText.PantyStyle
                    Case "Shorty"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Shorty"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tights Waistband"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tights Hem"
                    Case "String Bikini"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew String Bikini Panties"
                    Case Else
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Panties"
                End Select

                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Bandeau", "Halter", "One Shoulder", "Spaghetti Strap", "Ballerina"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bodice Elastic"
                End Select

                ' Example: a panty style other than Shorty or String Bikini with LeotardLegStyle 2
                ' adds Sew Elastic Legs. A Shorty, or LeotardLegStyle 5, adds no elastic leg step.
                If Not (udtStyle.LeotardLegStyle = 5) And udtStyleText.PantyStyle <> "String Bikini" And udtStyleText.PantyStyle <> "Shorty" Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Elastic Legs"
                End If

            Case Else
                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "One Shoulder", "Ballerina"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tank"
                    Case "Bandeau", "Halter", "Spaghetti Strap"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bandeau"
                    Case "Gathered Band"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Gathered Band"
                    Case "Horizontal Band"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Horizontal Band"
                    Case "Seamless"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Seamless"
                    Case "String"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew String Bikini"
                End Select

                Select Case udtStyleText.PantyStyle
                    Case "Shorty"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Shorty"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tights Waistband"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Tights Hem"
                    Case "String Bikini"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew String Bikini Panties"
                    Case Else
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Panties"
                End Select

                ' Ballerina gets Sew Tank in this block but is not in this bodice elastic list,
                ' while the Tankini list includes it.
                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Bandeau", "Halter", "One Shoulder", "Spaghetti Strap"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bodice Elastic"
                End Select

                If Not (udtStyle.LeotardLegStyle = 5) And udtStyleText.PantyStyle <> "String Bikini" And udtStyleText.PantyStyle <> "Shorty" Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Elastic Legs"
                End If

        End Select

        ' Only Bandeau and Spaghetti Strap get the final strap steps; Halter does not.
        Select Case udtStyleText.BodiceStyle
            Case "Bandeau", "Spaghetti Strap"
                '2157
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Make Elastic Straps"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Adjustable Straps"
        End Select

    End Sub

    ''' <summary>
    ''' Builds a fresh list for leotards. The order is pockets, darts, then either skirted steps or
    ''' bodice waistline and center work chosen by ULength and LStyle. After that come zipper,
    ''' shoulders, sleeve or side seams, collars, sleeves, crotch panel, elastic legs, buttons and
    ''' straps. It forces Lining to 1 and clears gbGSWaistSeam in the shared state.
    ''' </summary>
    Friend Sub FillLeotardStepsArray()

        giArrayCounter = -1
        gsStepList = New String(100) {}

        gbShirtSleeve = GetGSShirtSleeve()

        gbGSWaistSeam = False

        udtStyle.Lining = 1

        Call SetUpperDarts(bMakeDarts, bMakePrincess, bBMakeDarts, bBMakePrincess)

        Call FillPocketArrays()

        If bMakeDarts Or bBMakeDarts Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Upper Darts"
        End If

        If bMakePrincess Or bBMakePrincess Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Princess Seams"
        End If

        ' This block covers ULength 1 or 3 or a Skirted Leotard. With LStyle above 0 it adds the
        ' four skirted steps. With LStyle 0 it adds the bodice waistline and, for bodices other
        ' than Ballerina and One Shoulder, the center seam, gusset or placket steps. Example:
        ' ULength 3, LStyle 0, Tank bodice and BClosure 2 give Sew Leotard Bodice Waistline, then
        ' Sew Neck Gusset.
        If udtStyle.ULength = 3 Or udtStyle.ULength = 1 Or udtStyleText.UStyle = "Skirted Leotard" Then
            If udtStyle.LStyle > 0 Then
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Leotard Panties"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Leotard Skirt"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Skirted Leotard Seams"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Skirted Leotard Waistline"
            Else
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Leotard Bodice Waistline"
                If udtStyleText.BodiceStyle <> "Ballerina" And udtStyleText.BodiceStyle <> "One Shoulder" Then
                    If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Leotard Center Seams"
                    End If
                    ' BClosure 2 and 100 are tested through ElseIf, so at most one of the gusset
                    ' and placket steps is added.
                    If udtStyle.BClosure = 2 Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Neck Gusset"
                    ElseIf udtStyle.BClosure = 100 Then
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Center Placket"
                    End If
                End If

            End If
        End If

        gbShirtSleeve = GetGSShirtSleeve()

        ' ULength values other than 1 and 3 get the center seam, gusset and placket steps here
        ' instead, except a Skirted Leotard with LStyle 0, which got them above.
        If Not (udtStyle.ULength = 3) And Not (udtStyle.ULength = 1) And Not (udtStyleText.UStyle = "Skirted Leotard" And udtStyle.LStyle = 0) Then
            If udtStyleText.BodiceStyle <> "Ballerina" And udtStyleText.BodiceStyle <> "One Shoulder" Then
                If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Leotard Center Seams"
                End If
            End If

            If udtStyle.BClosure = 2 Then
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Neck Gusset"
            ElseIf udtStyle.BClosure = 100 Then
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Center Placket"
            End If
        End If

        ' The zipper test uses the same condition as the center seam step, UClosure 3 or BClosure
        ' 1, so the zipper lands after any center seam step.
        If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Insert Zipper"
        End If

        Call GetGSShoulderSeams()

        ' With shirt sleeves, the sleeve seam step is used unless the style is Skirted Leotard.
        ' Without them, garment type 10 gets the combined shoulder and side seam step only when
        ' LStyle is 0, and other types get it unless the style is Skirted Leotard.
        If gbShirtSleeve Then
            If udtStyleText.UStyle <> "Skirted Leotard" Then
                '2043
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Sleeve Seam"
            End If
        Else
            If giGarmentType = 10 Then
                If udtStyle.LStyle = 0 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Leotard Shoulder and Side Seams"
                End If
            Else
                If udtStyleText.UStyle <> "Skirted Leotard" Then
                    '2471
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Leotard Shoulder and Side Seams"
                End If
            End If
        End If

        If udtStyle.CollarStyle > 0 Then
            Call GetGSCollars()
        End If

        ' SleeveStyle 21 skips the sleeve helper, and every other value calls it.
        If Not (udtStyle.SleeveStyle = 21) Then
            Call GetGSSleeves()
        End If

        ' The crotch panel needs both CrotchPanel and LStyle 0, so a leotard with a skirt style
        ' above 0 never gets it here.
        If udtStyle.CrotchPanel = True And udtStyle.LStyle = 0 Then
            '2359
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Crotch Panel"
        End If

        If Not (udtStyle.LeotardLegStyle = 5) Then
            '2064
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Elastic Legs"
        End If

        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Or udtStyle.UClosure = 8 Or udtStyle.BClosure = 3 Then
            '2292
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Attach Buttons"
        End If

        Select Case udtStyleText.BodiceStyle
            Case "Bandeau", "Spaghetti Strap"
                '1800
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Make Elastic Straps"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Adjustable Straps"
        End Select

    End Sub

    ''' <summary>
    ''' Routes children's garments. Pants-type styles and Skirt go to their own routines, each of
    ''' which starts its own list, and every other UStyle builds a top or one-piece list here.
    ''' sBodyText is passed ByRef because the pants routine writes into it directly for Jeans.
    ''' </summary>
    Friend Sub FillToddlersStepsArray(ByRef sBodyText As String)

        Select Case udtStyleText.UStyle
            Case "Briefs", "Bloomers", "Classic Pants", "Culottes", "Jeans", "Panel Pants", "Skort",
                 "Sweat Pants", "Tights"
                Call FillToddlersPantsStepsArray(sBodyText)

            Case "Skirt"
                Call FillToddlersSkirtStepsArray()

            Case Else
                ' These resets write into the shared style: HemShape 1, ULength 0 and Lining 1
                ' stay set after this call, and the waist and center seam flags are cleared before
                ' any helper below runs.
                udtStyle.HemShape = 1
                udtStyle.ULength = 0
                gbGSWaistSeam = False
                gbGSFCenterSeam = False
                gbGSBCenterSeam = False
                udtStyle.Lining = 1

                giArrayCounter = -1
                gsStepList = New String(100) {}

                gbShirtSleeve = GetGSShirtSleeve()

                Call FillPocketArrays()

                If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Center Pleats"
                End If

                Select Case udtStyleText.UStyle
                    Case "Yoked Dress"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Yoke Seams"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        Call GetGSSideseams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSleeves()
                        Call GetGSHem()
                    ' Each of these dress styles overwrites ULength with 1, 3 or 4 before the
                    ' helpers run, replacing the 0 set above. The new value stays in the shared
                    ' style afterwards.
                    Case "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress"
                        Select Case udtStyleText.UStyle
                            Case "Two Piece Dress"
                                udtStyle.ULength = 1
                            Case "Empire Waist Dress"
                                udtStyle.ULength = 3
                            Case "Drop Waist Dress"
                                udtStyle.ULength = 4
                        End Select
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bodice Waistline"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        Call GetGSSideseams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSleeves()
                        Call GetGSHem()
                    Case "Princess"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Princess Seams"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        Call GetGSSideseams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSleeves()
                        Call GetGSHem()
                    Case "Raglan"
                        Call GetGSToddlerClosures()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Raglan Seams"
                        Call GetGSSideseams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSHem()
                    Case "Tank"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        Call GetGSSideseams()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Armholes"
                        Call GetGSHem()
                    Case "Kimono"
                        ' Garment type 9 gets one kimono step and the hem. Other types take the
                        ' full sequence of closures, seams, collar, neckline, sleeves and hem.
                        If giGarmentType = 9 Then
                            '2859
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Infant Kimono"
                            Call GetGSHem()
                        Else
                            Call GetGSToddlerClosures()
                            Call GetGSShoulderSeams()
                            Call GetGSSideseams()
                            If udtStyle.CollarStyle > 0 Then
                                Call GetGSCollars()
                            End If
                            Call GetGSNecklines()
                            Call GetGSSleeves()
                            Call GetGSHem()
                        End If
                    Case "Bunting", "Shirt", "Tee Shirt", "Sweatshirt", "One Piece Dress"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        Call GetGSSideseams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSleeves()
                        Call GetGSHem()
                    Case "Jumper"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        Call GetGSSideseams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Armholes"
                        Call GetGSHem()
                    Case "Bolero"
                        '2572
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Bolero"
                    Case "Cape"
                        '2574
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Cape"
                        Call GetGSToddlerClosures()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSHem()
                    Case "Capelet"
                        '2574
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Capelet"
                        Call GetGSToddlerClosures()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSHem()
                    ' Dress Shirt sets the seam-hem flag and HemShape 2, then ends with a literal
                    ' clean-finish hem step and no GetGSHem call.
                    Case "Dress Shirt"
                        gbGSIsSeamHem = True
                        udtStyle.HemShape = 2
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Yoke Seams"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        Call GetGSSideseams()
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        If udtStyle.CollarStyle = 0 Then
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                        End If
                        Call GetGSSleeves()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                    Case "Shrug"
                        '2601
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Shrug"
                    Case "Sundress"
                        ' IF INFANT TOP 2591
                        Select Case giGarmentType
                            Case 9
                                udtStyle.FNeckline = 22
                                udtStyleText.FNeckline = "Straight"
                                udtStyle.BNeckline = 16
                                udtStyleText.BNeckline = "Straight"
                                Call GetGSToddlerClosures()
                                Call GetGSSideseams()
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                                '2602
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Make Sundress Straps"

                            Case Else
                                '2589
                                Call GetGSSideseams()
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Neckline Casing"
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Sundress Tie"
                        End Select
                        Call GetGSHem()
                    Case "Tie Top"
                        Call GetGSToddlerClosures()
                        Call GetGSSideseams()
                        Call GetGSNecklines()
                        Call GetGSHem()
                    Case "Vest"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Classic Vest"
                    Case "Sleeper"
                        Call GetGSToddlerClosures()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Raglan Seams"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Toddler Jumpsuit Sideseams"
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSHem()
                    Case "Jumpsuit"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        If gbShirtSleeve Then
                            '2816
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Toddler Sleeve Seam"
                        Else
                            '2817
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Toddler Jumpsuit Sideseams"
                        End If
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSleeves()
                        Call GetGSHem()
                    Case "Playsuit"
                        Call GetGSToddlerClosures()
                        '2772
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Toddler Jumpsuit Sideseams"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Make Sundress Straps"
                        Call GetGSHem()
                    Case "Overalls"
                        '2864
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Overalls"
                        Call GetGSHem()
                    Case "Leotard"
                        Call GetGSToddlerClosures()
                        Call GetGSShoulderSeams()
                        If gbShirtSleeve Then
                            '2812
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Toddler Sleeve Seam"
                        Else
                            '2813
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Toddler Jumpsuit Sideseams"
                        End If
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSleeves()
                        If Not (udtStyle.LeotardLegStyle = 5) Then
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Elastic Legs"
                        End If
                    ' Crawler asks for shoulder seams only when gbShirtSleeve is set. It ends with
                    ' its own step and calls no hem helper.
                    Case "Crawler"
                        Call GetGSToddlerClosures()
                        If gbShirtSleeve Then
                            Call GetGSShoulderSeams()
                            '2935
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Toddler Sleeve Seam"
                        Else
                            '2937
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Toddler Jumpsuit Sideseams"
                        End If
                        If udtStyle.CollarStyle > 0 Then
                            Call GetGSCollars()
                        End If
                        Call GetGSNecklines()
                        Call GetGSSleeves()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Crawler"
                End Select

                ' The button test uses the same codes as the top routine: UClosure 1, 2 or 8, or
                ' BClosure 3.
                If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Or udtStyle.UClosure = 8 Or udtStyle.BClosure = 3 Then
                    giArrayCounter = giArrayCounter + 1
                    gsStepList(giArrayCounter) = "Sew Attach Buttons"
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Builds a fresh children's skirt list: pockets, center pleats, one style block, then the
    ''' waistline and hem helpers. A UStyle other than Skirt exits before the waistline and hem,
    ''' leaving only any pocket and pleat steps. Lining is forced to 1 and the seam flags are
    ''' cleared in the shared state.
    ''' </summary>
    Friend Sub FillToddlersSkirtStepsArray()

        gbGSWaistSeam = False
        gbGSFCenterSeam = False
        gbGSBCenterSeam = False
        udtStyle.Lining = 1

        giArrayCounter = -1
        gsStepList = New String(100) {}

        Call FillPocketArrays()

        If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Center Pleats"
        End If

        Select Case udtStyleText.UStyle
            Case "Skirt"
                Select Case udtStyleText.LStyle
                    ' Straight and Gathered call the closure helper first. Gored adds its gored
                    ' seam step before the closure helper, so its order is gores, closures,
                    ' sideseams.
                    Case "Straight", "Gathered", "Gored"
                        Select Case udtStyleText.LStyle
                            Case "Straight"
                                Call GetGSToddlerClosures() ' AFFECTS SEAMS ARRAY
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Toddler Skirt Sideseams"
                            Case "Gathered"
                                Call GetGSToddlerClosures() ' AFFECTS SEAMS ARRAY
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Gathers"
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Toddler Skirt Sideseams"
                            Case "Gored"
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Toddler Gored Seams"
                                Call GetGSToddlerClosures() ' AFFECTS SEAMS ARRAY
                                '2572
                                giArrayCounter = giArrayCounter + 1
                                gsStepList(giArrayCounter) = "Sew Toddler Skirt Sideseams"
                        End Select
                    ' Exactly one zipper step is added: before the circle skirt when ZipperType is
                    ' 2, and after it for any other value.
                    Case "Circle", "Handkerchief"
                        If udtSetting.ZipperType = 2 Then
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                        '2571
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Circle Skirt"
                        If Not (udtSetting.ZipperType = 2) Then
                            giArrayCounter = giArrayCounter + 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                    ' Yoked and Flounced add their own step first, then closures, then the toddler
                    ' skirt sideseams.
                    Case "Yoked"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Waist Yokes"
                        Call GetGSToddlerClosures()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Toddler Skirt Sideseams"
                    Case "Flounced"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Flounced Skirt"
                        Call GetGSToddlerClosures()
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Toddler Skirt Sideseams"
                End Select
            Case Else
                Exit Sub
        End Select

        Call GetGSWaistlines()

        Call GetGSHem()

    End Sub

    ''' <summary>
    ''' Builds a fresh children's pants list: pockets and pleats, then one UStyle block. Most blocks
    ''' run closures, sideseams, waistline and hem in that order. Bloomers and Tights use literal
    ''' steps only, and an unlisted UStyle leaves just the pocket and pleat steps.
    ''' </summary>
    Friend Sub FillToddlersPantsStepsArray(ByRef sBodyText As String)

        gbGSWaistSeam = False
        gbGSFCenterSeam = False
        gbGSBCenterSeam = False
        udtStyle.Lining = 1

        giArrayCounter = -1
        gsStepList = New String(100) {}

        gbShirtSleeve = GetGSShirtSleeve()

        Call FillPocketArrays()

        If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Then
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = "Sew Center Pleats"
        End If

        Select Case udtStyleText.UStyle
            Case "Classic Pants", "Culottes"
                Call GetGSPantClosures()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pant Sideseams"
                Call GetGSWaistlines()
                Call GetGSHem()
            Case "Skort"
                Call GetGSPantClosures()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Skort Panel"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pant Sideseams"
                Call GetGSWaistlines()
                Call GetGSHem()
            ' Panel Pants put the gored seam step ahead of the closures, which the writer sends to
            ' the gored skirt seam routine.
            Case "Panel Pants"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Toddler Gored Seams"
                Call GetGSPantClosures()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pant Sideseams"
                Call GetGSWaistlines()
                Call GetGSHem()

            ' Jeans writes the waist yoke text into sBodyText right away while the list is still
            ' being built, so that text is already there before WriteGuideSheetSteps handles any
            ' listed step. No yoke step is queued.
            Case "Jeans"
                '611
                Call SewWaistYokes(sBodyText)

                Call GetGSPantClosures()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pant Sideseams"
                Call GetGSWaistlines()
                Call GetGSHem()

            Case "Briefs"
                '642
                Call GetGSPantClosures()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pant Sideseams"
                Call GetGSWaistlines()

                ' Briefs set the seam-hem flag just before GetGSHem. The flag is not cleared at
                ' the start of this routine.
                gbGSIsSeamHem = True
                Call GetGSHem()

            Case "Bloomers"
                '650
                Select Case giGarmentType
                    ' Garment type 9 bloomers get an elastic waist step between the bloomers and
                    ' the legs; other types go straight to elastic legs.
                    Case 9
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Infant Bloomers"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Elastic Waist"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Elastic Legs"
                    Case Else
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Two Piece Bloomers"
                        giArrayCounter = giArrayCounter + 1
                        gsStepList(giArrayCounter) = "Sew Elastic Legs"
                End Select

            Case "Tights"
                '660
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Tights"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Tights Waistband"
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Tights Hem"

            Case "Sweat Pants"
                Call GetGSPantClosures()
                giArrayCounter = giArrayCounter + 1
                gsStepList(giArrayCounter) = "Sew Pant Sideseams"
                Call GetGSWaistlines()
                Call GetGSHem()

        End Select

    End Sub

    ''' <summary>
    ''' Adds up to two pocket steps and sets gbGSPocket when at least one is added. The flag is
    ''' cleared first so a pocket from an earlier garment cannot keep it True. It continues from the
    ''' current counter, so it must follow the list reset. The upper pocket is stored under its
    ''' style text as it is, and the lower one with " Lower" added, so LPocket Patch gives "Patch
    ''' Lower".
    ''' </summary>
    Friend Sub FillPocketArrays()

        gbGSPocket = False

        If udtStyleText.UPocket <> "No Pocket" Then
            gbGSPocket = True
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = udtStyleText.UPocket
        End If

        ' Unless a pocket text matches a step name in WriteGuideSheetSteps, these entries reach
        ' its default branch and are written as numbered titles.
        If udtStyleText.LPocket <> "No Pocket" Then
            gbGSPocket = True
            giArrayCounter = giArrayCounter + 1
            gsStepList(giArrayCounter) = udtStyleText.LPocket & " Lower"
        End If

    End Sub


    ''' <summary>
    ''' The step writers for each garment walk the list that the matching Fill routine built, from
    ''' index 0 to giArrayCounter, and write each step in that order.
    ''' </summary>
    Friend Sub SheathGuideSheetSteps(ByRef sBodyText As String)
        ' All six wrappers pass through to the same dispatcher, so each garment's writer accepts
        ' every step name that any Fill routine produces.
        WriteGuideSheetSteps(sBodyText)
    End Sub
    Friend Sub PantGuideSheetSteps(ByRef sBodyText As String)
        WriteGuideSheetSteps(sBodyText)
    End Sub
    Friend Sub SkirtGuideSheetSteps(ByRef sBodyText As String)
        WriteGuideSheetSteps(sBodyText)
    End Sub
    Friend Sub LeotardGuideSheetSteps(ByRef sBodyText As String)
        WriteGuideSheetSteps(sBodyText)
    End Sub
    Friend Sub SwimwearGuideSheetSteps(ByRef sBodyText As String)
        WriteGuideSheetSteps(sBodyText)
    End Sub
    Friend Sub FoundationGuideSheetSteps(ByRef sBodyText As String)
        WriteGuideSheetSteps(sBodyText)
    End Sub

    ''' <summary>
    ''' Each step name goes to the routine that writes it. The dart steps read the dart flags that
    ''' the Fill routine set in this module. A step without a routine of its own, such as a pocket
    ''' named by its style, gets its numbered title.
    ''' </summary>
    Private Sub WriteGuideSheetSteps(ByRef sBodyText As String)
        Dim i As Integer

        ' The loop covers indexes 0 to giArrayCounter; with the counter at -1 from an empty list
        ' it runs zero times. It relies on the counter and list still being the ones from the last
        ' Fill routine, so no other list builder may run between filling and writing.
        For i = 0 To giArrayCounter
            Select Case gsStepList(i)
                Case "Sew Sleeves", "Sew Sleeves - No Vent"
                    SleeveGuideSheet(sBodyText)
                Case "Sew Sleeve Cuffs"
                    SewSleeveCuffs(sBodyText)
                ' Sew Sideseams depends on IsCollection: collection styles get the collection
                ' sideseam writer with CollectionName, and others get the general writer, which
                ' also serves both sleeve seam steps.
                Case "Sew Sideseams"
                    If udtStyle.IsCollection Then
                        SewCollectionsSheathSideseams(sBodyText, udtStyle.CollectionName)
                    Else
                        SewWTDSideSeams(sBodyText)
                    End If
                Case "Sew Sleeve Seam", "Sew Toddler Sleeve Seam"
                    SewWTDSideSeams(sBodyText)
                Case "Sew Shoulder Seams"
                    SewCollectionsShoulderSeams(sBodyText, udtStyle.CollectionName)
                ' Four center seam names share one upper center seam writer, so the top routine's
                ' upper seams and the center back seam are written the same way.
                Case "Sew Upper Center Seams", "Sew Center Back Seam", "Sew Toddler Center Front Seam", "Sew Toddler Center Back Seam"
                    SewWTDUpperCenterSeams(sBodyText)
                Case "Sew Toddler Center Seams"
                    SewWTDJumpsuitCenterSeams(sBodyText)
                Case "Sew Toddler Jumpsuit Sideseams"
                    SewWTDJumpsuitSideseams(sBodyText)
                Case "Sew Skirt Sideseams", "Sew Toddler Skirt Sideseams"
                    SewWTDSkirtSideseams(sBodyText)
                Case "Sew Skirt Center Front Seam"
                    SewWTDSkirtCenterFrontSeam(sBodyText)
                Case "Sew Skirt Center Back Seam"
                    SewWTDSkirtCenterBackSeam(sBodyText)
                Case "Sew Pant Center Seams"
                    SewPantCenterSeams(sBodyText)
                Case "Sew Pant Sideseams"
                    SewPantsSideseams(sBodyText)
                ' The dart and pleat writers receive the module flags as they stand now, so the
                ' Fill routine that set them must be the last to touch them before writing. Sew
                ' Trouser Pleats passes only bBMakeLowerDarts.
                Case "Sew Upper Darts"
                    SewFitGarmentDarts(bMakeDarts, bBMakeDarts, sBodyText)
                Case "Sew Waist Darts"
                    SewLowerDarts(bMakeLowerDarts, bBMakeLowerDarts, sBodyText)
                Case "Sew Trouser Pleats"
                    SewTrouserPleats(bBMakeLowerDarts, sBodyText)
                Case "Sew Culotte Pleats"
                    SewCulottePleats(sBodyText)
                Case "Sew Box Pleats"
                    SewDartedBoxPleats(sBodyText)
                Case "Sew Center Pleats"
                    SewPleats(sBodyText)
                Case "Sew Gored Skirt Seams", "Sew Toddler Gored Seams"
                    SewGoredSkirtSeams(sBodyText)
                Case "Sew Gathers"
                    SewGathers(sBodyText)
                Case "Sew Ruching"
                    SewRuching(sBodyText)
                Case "Sew Collar"
                    CollarGuideSheet(sBodyText)
                Case "Sew No Facing Collar"
                    NoFacingCollarGuideSheet(sBodyText)
                Case "Sew No Facing Collar Binding"
                    SewNoFacingCollarBinding(sBodyText)
                Case "Sew Collar Binding"
                    SewBindingCollar(sBodyText)
                Case "Sew Neckline"
                    NecklineGuideSheet(sBodyText)
                ' One clean-finish neckline entry makes two writer calls, front first and then
                ' back.
                Case "Sew Clean Finish Neckline"
                    CleanFinishNeckline(sBodyText)
                    CleanFinishBackNeckline(sBodyText)
                Case "Sew Neckline Casing"
                    SewNecklineCasing(sBodyText)
                Case "Sew Slit Neck Facing"
                    SewSlitNecklineFacing(sBodyText)
                Case "Sew Neck Gusset"
                    SewNeckGusset(sBodyText)
                Case "Sew Insert Zipper"
                    InsertZippers(sBodyText)
                ' The fly step depends on the LClosure text: Fly Front uses the sewn-on fly, and
                ' any other text uses the cut-on fly.
                Case "Sew Insert Zipper Fly"
                    If udtStyleText.LClosure = "Fly Front" Then
                        SewZipperFlySewnOn(sBodyText)
                    Else
                        SewZipperFlyCutOn(sBodyText)
                    End If
                Case "Sew Insert Button Fly"
                    SewButtonFly(sBodyText)
                ' Sew Attach Buttons and Sew Buttons and Buttonholes share one writer.
                Case "Sew Attach Buttons", "Sew Buttons and Buttonholes"
                    AttachButtons(sBodyText)
                Case "Sew Button Placket"
                    SewButtonPlacket(sBodyText)
                Case "Sew Hidden Placket"
                    SewHiddenPlacket(sBodyText)
                Case "Sew Center Placket"
                    CleanFinishCenterPlacket(sBodyText)
                Case "Sew Clean Finish Front Opening"
                    CleanFinishOpening(sBodyText)
                Case "Sew Skirt Button Front"
                    SkirtButtonFront(sBodyText)
                Case "Sew Inseam Placket"
                    SewInseamPlacket(sBodyText)
                Case "Sew Clean Finish Hem"
                    CleanFinishHem(sBodyText)
                Case "Sew Folded Hem"
                    FoldedHem(sBodyText)
                Case "Sew Hem Round Front"
                    SewRoundFrontHem(sBodyText)
                Case "Sew Hem Round Side"
                    SewRoundSideHem(sBodyText)
                Case "Sew Hem VFront and VBack"
                    SewVFrontVBackHem(sBodyText)
                Case "Sew Hem Weskit"
                    SewWeskitHem(sBodyText)
                Case "Sew Hemline Treatment"
                    SewHemTreatment(sBodyText)
                Case "Sew Tights Hem"
                    SewTightsHem(sBodyText)
                Case "Sew Footies"
                    SewFooties(sBodyText)
                Case "Sew Waistband"
                    SewFitGarmentWaistband(sBodyText)
                Case "Sew Elastic Waist"
                    SewFitGarmentElasticWaist(sBodyText)
                ' Sew Jeans Yoke from the pants routine and Sew Waist Yokes share SewWaistYokes,
                ' the same writer that the toddler Jeans path calls directly.
                Case "Sew Waist Yokes", "Sew Jeans Yoke"
                    SewWaistYokes(sBodyText)
                Case "Sew Belt"
                    SewBelt(sBodyText)
                Case "Sew Make Straps"
                    MakeStyleStraps(sBodyText)
                Case "Sew Adjustable Straps"
                    MakeAdjustableStraps(sBodyText)
                Case "Sew Make Sundress Straps"
                    MakeSundressStraps(sBodyText)
                Case "Sew Sundress Tie"
                    MakeSundressTie(sBodyText)
                Case "Sew Make Halter Ties"
                    MakeHalterTies(sBodyText)
                Case "Sew Make Surplice Belt"
                    MakeSurpliceBelt(sBodyText)
                Case "Sew Classic Lining"
                    SewClassicJacketLining(sBodyText)
                Case "Sew Insert Lining"
                    SewSkirtPantsLining(sBodyText)
                Case "Sew Infant Kimono"
                    SewInfantKimono(sBodyText)
                Case "Sew Crawler"
                    SewInfantCrawler(sBodyText)
                Case "Sew Asymmetry Dress"
                    SewAsymmetryDress(sBodyText)
                Case "Sew Slip Neck Halter"
                    SewSlipNeckHalter(sBodyText)
                Case "Sew Roo Top"
                    SewRooTop(sBodyText)
                Case "Sew Enclosed Waist Casing"
                    SewEnclosedWaistCasing(sBodyText)
                Case "Sew Shirred Leg Pants"
                    SewShirredLegPants(sBodyText)
                Case "Sew Wrap Shorts"
                    SewWrapShorts(sBodyText)
                Case "Sew Crossover Skirt"
                    SewCrossoverSkirt(sBodyText)
                Case "Sew Curved Panel Skirt"
                    SewCurvedPanelSkirt(sBodyText)
                ' Names with no writer of their own, such as pocket entries and many style steps
                ' like Sew Pareo, raise giStepCounter, insert a divider and use the step name
                ' itself as the title.
                Case Else
                    giStepCounter += 1
                    InsertImageDivider()
                    InsertStepTitle(gsStepList(i), sBodyText)
            End Select
        Next
    End Sub
End Module
