' Builds the back-view sketch of an activewear garment by choosing named symbols from the current
' style settings and placing them one after another on the shared back drawing canvas
' gsDrawBackCAD. The single procedure reads the global records udtStyle, udtStyleText and
' udtSetting, plus gdSideseam. It clears the canvas and then adds layers in a fixed order: arm
' outline, upper body by style name, side shape, skirt or hem by lower style, neckline extras,
' sleeves and hemline treatment. Much of the detail is handed to other back-drawing routines, such
' as GetBackDartsDrawing and GetLeotardBackNecklineDrawing, which are called at the matching
' points. The canvas is hidden while it is built and is shown and zoomed to fit at the end.
Partial Module modPMVBackDrawings
	
		
		''' <summary>
		''' Takes no arguments and returns nothing; its whole effect is the set of symbols left on
		''' the back canvas. Later layers are placed over earlier ones, so changing the order of the
		''' sections changes which symbols are drawn first. No branch exits early, so the hide at
		''' the start is always matched by the show and zoom at the end.
		''' </summary>
		Friend Sub GetActivewearBackDrawing()
        ' Holds the name of the next symbol to place. It is reassigned before every
        ' PlaceBackDrawingSymbolBP call, so its value has meaning only at the call that follows
        ' the assignment.
        Dim SymbolName As String
		Dim barr() As Double
		Dim EndBodyType As Integer
		' Length class of the garment: 1 for short, 2 for knee-range and 3 for long. It is set
		' once before drawing starts and is read only by the Sweatshirt branch to pick its ribbing
		' symbol.
		Dim FitType As Integer
		Dim ExtLength As Double
		Dim CollarStyle As Integer
		Dim Resolution As Integer
		Dim Offset As Double
		Dim FinSize As Double
		Dim HemDrop As Double
		Dim RotAngle As Double
		Dim SideLength As Double
		' Passed unchanged as the position argument to every symbol placement in this procedure.
		Dim BodeyPos As modStructures.Point2d
		Dim SDIndex As Integer

		' Hides the canvas while the symbols are added one by one; it is made visible again only
		' after the final helper has run.
		gsDrawBackCAD.Visible = False

		' Derives FitType by comparing the finished length with the knee depth and the point
		' halfway from the knee depth to the side seam.
		Select Case udtStyle.StyleName
			' These one-piece styles are forced to 1 whatever the finished length is.
			Case "Bodysuit", "Leotard", "Fitting Leotard"
                FitType = 1
            Case Else
                ' Long when FinLength lies past the midpoint between knee depth and side seam.
                ' Example: gdSideseam 40 and KneeDepth 22 give 40 - (40 - 22) / 2 = 31, so a
                ' FinLength of 35 gives FitType 3.
                If udtSetting.FinLength > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
                    FitType = 3
                ElseIf (udtSetting.FinLength >= udtSetting.KneeDepth) And (udtSetting.FinLength <= (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2))) Then
                    FitType = 2
                Else
                    ' Anything below the knee depth, including zero or a negative length, counts
                    ' as short.
                    FitType = 1
                End If
        End Select

        With gsDrawBackCAD
            ' Clears the symbols of any earlier style first, so that only the layers chosen below
            ' make up the sketch.
            .ClearDrawing()

            ' Sleeve styles 27 and 49 skip the whole arm-outline block. The sleeve section near
            ' the end still runs for them when SleeveStyle is above zero.
            If (udtStyle.SleeveStyle <> 27) And (udtStyle.SleeveStyle <> 49) Then
                Select Case udtStyle.BNeckline
                    ' Neckline 23 places both arm parts whatever the style name or sleeve style
                    ' is.
                    Case 23
                        'put in upper part of sleeve and no facing sleeve
                        SymbolName = "ClassicUpperArm"
                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        SymbolName = "ClassicLowerArm"
                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                    ' Neckline 22 always places the lower arm but adds the upper arm only when a
                    ' sleeve style is set.
                    Case 22
                        If udtStyle.SleeveStyle > 0 Then
                            SymbolName = "ClassicUpperArm"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        End If
                        SymbolName = "ClassicLowerArm"
                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                    ' For all other necklines, the arm outline depends on the style family and,
                    ' for leotard-type styles, on the leotard style text.
                    Case Else
                        Select Case udtStyle.StyleName
                            Case "Classic", "Leotard", "Bodysuit", "Fitting Leotard"
                                Select Case udtStyleText.LeotardStyle
                                    ' These leotard styles get no arm outline here. Their shoulder
                                    ' and arm shape comes from the style-specific symbols placed
                                    ' in the upper-body section, such as HalterBack or the Raglan
                                    ' neck symbols.
                                    Case "Bandeau", "Ballerina", "Halter", "Raglan"
                                    ' One Shoulder uses the R variants of the arm symbols rather
                                    ' than the symmetric pair.
                                    Case "One Shoulder"
                                        If (udtStyle.SleeveStyle <> 27) And (udtStyle.SleeveStyle <> 49) Then
                                            SymbolName = "ClassicUpperArmR"
                                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                            SymbolName = "ClassicLowerArmR"
                                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                        End If
                                    Case "Shoulder Cut Out"
                                        SymbolName = "ClassicUpperArm"
                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                        SymbolName = "ClassicLowerArm"
                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                                    ' Spaghetti straps leave the shoulder open, so only the lower
                                    ' arm is drawn.
                                    Case "Spaghetti Strap"
                                        SymbolName = "ClassicLowerArm"
                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                                    ' Remaining leotard styles, including Classic and Shoulder
                                    ' Drape, use the same racing-back or armhole choice that
                                    ' non-leotard styles use.
                                    Case Else
                                        Select Case udtStyle.BNeckline
                                            ' Neckline 15 draws the racing back in place of any
                                            ' armhole symbol. The leotard and bodysuit branches
                                            ' later skip their back neckline routine for this same
                                            ' value.
                                            Case 15
                                                SymbolName = "TankiniRacingBack"
                                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                            Case Else
                                                ' ArmholeType 2 and 3 share the Casual outline.
                                                ' Values outside 1 to 5 place no armhole symbol at
                                                ' all.
                                                Select Case udtStyle.ArmholeType
                                                    Case 1
                                                        SymbolName = "Classic"
                                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                                    Case 2, 3
                                                        SymbolName = "Casual"
                                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                                    Case 4
                                                        SymbolName = "Sleeveless"
                                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                                    Case 5
                                                        SymbolName = "StraightArm"
                                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                                End Select

                                        End Select

                                End Select

                            ' Non-leotard styles use the same racing-back or armhole choice
                            ' without looking at the leotard style text.
                            Case Else
                                Select Case udtStyle.BNeckline
                                    Case 15
                                        SymbolName = "TankiniRacingBack"
                                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                    Case Else
                                        Select Case udtStyle.ArmholeType
                                            Case 1
                                                SymbolName = "Classic"
                                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                            Case 2, 3
                                                SymbolName = "Casual"
                                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                            Case 4
                                                SymbolName = "Sleeveless"
                                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                            Case 5
                                                SymbolName = "StraightArm"
                                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                        End Select

                                End Select

                        End Select

                End Select

            End If

            '/////////////////////////////////////////////////////////////////////////////////////////////////
            'UPPER BODY DRAWINGS
            '/////////////////////////////////////////////////////////////////////////////////////////////////
            Select Case udtStyle.StyleName
                ' The Classic style builds its body from the leotard style text, then a waist
                ' seam, then darts for some leotard styles.
                Case "Classic"
                    Select Case udtStyleText.LeotardStyle
                        ' A Classic leotard style adds no shape here and relies on the armhole
                        ' outline placed earlier.
                        Case "Classic"

                        Case "Halter"
                            SymbolName = "HalterBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Bandeau"
                            SymbolName = "Bandeau"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            ' In this branch the princess seams on the bandeau depend on BDarts
                            ' equal to 8.
                            If udtStyle.BDarts = 8 Then
                                SymbolName = "BandeauPrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If

                        Case "One Shoulder"
                            SymbolName = "OneShoulderBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Ballerina"
                            SymbolName = "BallerinaBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Spaghetti Strap"
                            ' The facing sleeve needs SleeveStyle above 1, so sleeve style 1 gets
                            ' the plain spaghetti back.
                            If udtStyle.SleeveStyle > 1 Then
                                SymbolName = "OffShoulderFacingSleeve"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If
                            SymbolName = "SpaghettiBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            ' Closure 4 adds the zip line and then the neckline extension, in that
                            ' order, after the spaghetti back.
                            If udtStyle.UClosure = 4 Then
                                SymbolName = "ZipSpaghettiBack"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                                GetNecklineExtensionBackDrawing()
                            End If

                        Case "Raglan"
                            ' For Classic, the raglan neck is keyed on BNeckline, and any value
                            ' not listed falls back to RaglanBJewelNeck.
                            Select Case udtStyle.BNeckline
                                Case 3
                                    SymbolName = "RaglanVNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 2
                                    SymbolName = "RaglanScoopNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 5
                                    SymbolName = "RaglanCurvedVeeNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 6
                                    SymbolName = "RaglanSquareNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "RaglanBJewelNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                        Case "Shoulder Drape"
                            ' Picks the drape by sleeve length option 1 to 4; other values draw no
                            ' drape but still get a lower side below.
                            Select Case udtStyle.SleeveLenOption
                                Case 1
                                    SymbolName = "ShoulderDrapeShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 2
                                    SymbolName = "ShoulderDrapeElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 3
                                    SymbolName = "ShoulderDrapeMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 4
                                    SymbolName = "ShoulderDrapeLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                            ' WaistFit 3 means a straight body, and every other value is drawn
                            ' fitted. The same test recurs for each waist seam and skirt below.
                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                    End Select

                    ' ULength 3 draws an empire seam and 1 a natural waistline. Other lengths get
                    ' no horizontal seam.
                    Select Case udtStyle.ULength
                        Case 3
                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightEmpireLine"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "EmpireWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select
                        Case 1
                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightWaistline"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "Waistline"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select
                    End Select

                    ' Back darts are added only for these four leotard styles. The other leotard
                    ' styles of the Classic family get none.
                    Select Case udtStyleText.LeotardStyle
                        Case "Classic", "Halter", "Bandeau", "Spaghetti Strap"
                            GetBackDartsDrawing()
                    End Select

                ' This is the only place FitType is read: each length class has its own ribbing
                ' symbol, with 1 and any other value drawn as short.
                Case "Sweatshirt"
                    If FitType = 3 Then
                        SymbolName = "StraightRibbingLong"
                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    ElseIf FitType = 2 Then
                        SymbolName = "StraightRibbingKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    Else
                        SymbolName = "StraightRibbingShort"
                        PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    End If

                ' Tee Shirt uses the same waist seam rules as Classic and always calls the back
                ' darts routine afterwards.
                Case "Tee Shirt"
                    Select Case udtStyle.ULength
                        Case 3
                            If udtStyle.WaistFit = 3 Then
                                SymbolName = "StraightEmpireLine"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Else
                                SymbolName = "EmpireWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If
                        Case 1
                            If udtStyle.WaistFit = 3 Then
                                SymbolName = "StraightWaistline"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Else
                                SymbolName = "Waistline"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If
                    End Select

                    GetBackDartsDrawing()

                ' Tank shares the waist seam rules but does not call the darts routine.
                Case "Tank"
                    Select Case udtStyle.ULength
                        Case 3
                            If udtStyle.WaistFit = 3 Then
                                SymbolName = "StraightEmpireLine"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Else
                                SymbolName = "EmpireWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If
                        Case 1
                            If udtStyle.WaistFit = 3 Then
                                SymbolName = "StraightWaistline"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Else
                                SymbolName = "Waistline"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If
                    End Select

                Case "Sports Top"
                    SymbolName = "SportsTop"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    ' Sports Top adds darts only when a back dart count is set.
                    If udtStyle.BDarts > 0 Then GetBackDartsDrawing()

                Case "Bike Shirt"
                    SymbolName = "BikeShirtBack"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                Case "Panel Shirt"
                    ' ULength 1 draws the full princess panel and 2 or 3 the mid panel. Any other
                    ' length layers the full panel and the short panel together.
                    Select Case udtStyle.ULength
                        Case 1
                            SymbolName = "PrincessPanel"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        Case 2, 3
                            SymbolName = "MidPrincessPanel"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        Case Else
                            SymbolName = "PrincessPanel"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            SymbolName = "PrincessPanelShort"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    End Select

                Case "Yoga Top"
                    SymbolName = "CrossoverTopBack"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                ' Dolman is drawn as the Kimono base with the Dolman symbol placed over it.
                Case "Dolman Jacket"
                    SymbolName = "Kimono"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    SymbolName = "Dolman"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                Case "Raglan Jacket"
                    ' Raglan Jacket maps necklines 1, 2, 3, 5 and 6 to raglan symbols. Any other
                    ' BNeckline places no raglan neck.
                    Select Case udtStyle.BNeckline
                        Case 1
                            SymbolName = "RaglanBJewelNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        Case 3
                            SymbolName = "RaglanVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        Case 2
                            SymbolName = "RaglanScoopNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        Case 5
                            SymbolName = "RaglanCurvedVeeNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        Case 6
                            SymbolName = "RaglanSquareNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    End Select

                Case "Hoodie"
                    SymbolName = "HoodieBack"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    SymbolName = "StraightSideseam"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                ' Leotard and Fitting Leotard repeat the Classic upper-body choices, then add the
                ' back neckline and leg style routines.
                Case "Leotard", "Fitting Leotard"
                    Select Case udtStyleText.LeotardStyle
                        Case "Classic"

                        Case "Halter"
                            SymbolName = "HalterBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Bandeau"
                            SymbolName = "Bandeau"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            ' Here the princess seams on the bandeau depend on FDarts equal to 8.
                            If udtStyle.FDarts = 8 Then
                                SymbolName = "BandeauPrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If

                        Case "One Shoulder"
                            SymbolName = "OneShoulderBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Ballerina"
                            SymbolName = "BallerinaBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Spaghetti Strap"
                            If udtStyle.SleeveStyle > 1 Then
                                SymbolName = "OffShoulderFacingSleeve"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If
                            SymbolName = "SpaghettiBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            If udtStyle.UClosure = 4 Then
                                SymbolName = "ZipSpaghettiBack"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                                GetNecklineExtensionBackDrawing()
                            End If

                        Case "Raglan"
                            ' For leotards the raglan neck is keyed on FNeckline. Values 3 and 29
                            ' both give the V neck, and unlisted values fall back to
                            ' RaglanJewelNeck.
                            Select Case udtStyle.FNeckline
                                Case 3, 29
                                    SymbolName = "RaglanVNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 2
                                    SymbolName = "RaglanScoopNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 16 'Curved Vee neckline
                                    SymbolName = "RaglanCurvedVeeNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 5
                                    SymbolName = "RaglanSweetheartNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 6
                                    SymbolName = "RaglanSquareNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 11
                                    SymbolName = "RaglanLapelNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "RaglanJewelNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                        Case "Shoulder Drape"
                            Select Case udtStyle.SleeveLenOption
                                Case 1
                                    SymbolName = "ShoulderDrapeShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 2
                                    SymbolName = "ShoulderDrapeElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 3
                                    SymbolName = "ShoulderDrapeMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 4
                                    SymbolName = "ShoulderDrapeLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                    End Select

                    Select Case udtStyle.ULength
                        Case 3
                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightEmpireLine"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "EmpireWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select
                        Case 1
                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightWaistline"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "Waistline"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select
                    End Select

                    Select Case udtStyleText.LeotardStyle
                        Case "Classic", "Halter", "Bandeau", "Spaghetti Strap"
                            GetBackDartsDrawing()
                    End Select

                    ' Neckline 15 is the racing-back value, so the leotard back neckline routine
                    ' is not run for it.
                    If udtStyle.BNeckline <> 15 Then
                        GetLeotardBackNecklineDrawing()
                    End If

                    ' Leotards finish the body with the leg opening. Bodysuits use the pants
                    ' routine instead.
                    GetLeotardLegStyleBackDrawing()

                ' Bodysuit follows the leotard choices but always adds a fitted lower side, gates
                ' darts on BDarts and ends with pants.
                Case "Bodysuit"
                    'Bodysuit drawing
                    Select Case udtStyleText.LeotardStyle
                        Case "Classic"

                        Case "Halter"
                            SymbolName = "HalterBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Bandeau"
                            SymbolName = "Bandeau"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            If udtStyle.FDarts = 8 Then
                                SymbolName = "BandeauPrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If

                        Case "One Shoulder"
                            SymbolName = "OneShoulderBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Ballerina"
                            SymbolName = "BallerinaBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Case "Spaghetti Strap"
                            If udtStyle.SleeveStyle > 1 Then
                                SymbolName = "OffShoulderFacingSleeve"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End If
                            SymbolName = "SpaghettiBack"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            If udtStyle.UClosure = 4 Then
                                SymbolName = "ZipSpaghettiBack"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                                GetNecklineExtensionBackDrawing()
                            End If

                        Case "Raglan"
                            Select Case udtStyle.FNeckline
                                Case 3, 29
                                    SymbolName = "RaglanVNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 2
                                    SymbolName = "RaglanScoopNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 16 'Curved Vee neckline
                                    SymbolName = "RaglanCurvedVeeNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 5
                                    SymbolName = "RaglanSweetheartNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 6
                                    SymbolName = "RaglanSquareNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 11
                                    SymbolName = "RaglanLapelNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "RaglanJewelNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                        Case "Shoulder Drape"
                            Select Case udtStyle.SleeveLenOption
                                Case 1
                                    SymbolName = "ShoulderDrapeShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 2
                                    SymbolName = "ShoulderDrapeElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 3
                                    SymbolName = "ShoulderDrapeMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case 4
                                    SymbolName = "ShoulderDrapeLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select

                    End Select

                    ' Placed for every bodysuit, in addition to any lower side chosen in the
                    ' Shoulder Drape branch just above.
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    Select Case udtStyle.ULength
                        Case 3
                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightEmpireLine"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "EmpireWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select
                        Case 1
                            Select Case udtStyle.WaistFit
                                Case 3
                                    SymbolName = "StraightWaistline"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                                Case Else
                                    SymbolName = "Waistline"
                                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            End Select
                    End Select

                    ' Unlike the leotard branches, bodysuit darts depend only on BDarts being
                    ' above zero, not on the leotard style.
                    If udtStyle.BDarts > 0 Then
                        GetBackDartsDrawing()
                    End If

                    If udtStyle.BNeckline <> 15 Then
                        GetLeotardBackNecklineDrawing()
                    End If

                    ' The bodysuit's lower half is drawn by the activewear pants routine, after
                    ' the neckline.
                    GetActivewearPantsBackDrawing()

            End Select

            ' The result of clearing the selection goes into the module-level ReturnVal and is not
            ' read within this procedure.
            ReturnVal = .DeSelectAll()

        End With

        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'This section is used to draw a various sleeve styles
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Select Case udtStyle.StyleName
            ' The one-piece styles get a fixed fitted upper side instead of the general side-shape
            ' routine.
            Case "Leotard", "Bodysuit", "Fitting Leotard"
                SymbolName = "FittedUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

            ' These styles draw no side shape in this section.
            Case "Yoga Top", "Hoodie", "Sports Top"

            ' All remaining styles, including Fitting Leotard-free tops such as Tank and Tee
            ' Shirt, get their side seam from the shared side-shape routine.
            Case Else
                GetSideShapeBackDrawing()

        End Select

        ' Chooses the skirt or hem by the lower style text. Lower style values not listed here add
        ' nothing.
        Select Case udtStyleText.LStyle
            ' With no skirt, the hem shape is drawn except for styles whose lower edge is already
            ' covered by their own symbols.
            Case "No Skirt"
                Select Case udtStyle.StyleName
                    Case "Yoga Top", "Bodysuit", "Leotard", "Sports Top", "Fitting Leotard"

                    Case Else
                        GetHemShapeBackDrawing()
                End Select
            Case "Classic"
                ' A Classic skirt on a Leotard is a single symbol. A Bodysuit gets nothing, and
                ' every other style, Fitting Leotard included, gets the hem shape routine.
                If udtStyle.StyleName = "Leotard" Then
                    SymbolName = "LeotardSkirt"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                ElseIf udtStyle.StyleName = "Bodysuit" Then

                Else
                    GetHemShapeBackDrawing()
                End If

            ' Gored on a Leotard layers the skirt and princess seams. Other styles get the short
            ' princess seams followed by the hem shape.
            Case "Gored"
                If udtStyle.StyleName = "Leotard" Then
                    SymbolName = "LeotardSkirt"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    SymbolName = "PrincessLeotard"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                Else
                    SymbolName = "PrincessShort"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                    GetHemShapeBackDrawing()
                End If

            Case "Gathered"
                ' An empire length (3) gets the empire gathered skirt. Every other length uses the
                ' waist-level gathered skirt, and each is split by straight or fitted body.
                Select Case udtStyle.ULength
                    Case 3
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "EmpireGatheredStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        Else
                            SymbolName = "EmpireGatheredSkirt"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)

                        End If

                    Case Else
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "GatheredStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        Else
                            SymbolName = "GatheredSkirtShort"
                            PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        End If
                End Select

            ' Flounced, Handkerchief, Scarf Hem and Slash Waist each pick a straight or short
            ' variant only by WaistFit 3.
            Case "Flounced"
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "FlouncedStraight"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                Else
                    SymbolName = "FlounceShort"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                End If

            Case "Handkerchief"
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "HandkerchiefStraight"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                Else
                    SymbolName = "HandkerchiefShort"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                End If

            Case "Scarf Hem"
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "ScarfHemStraightBack"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                Else
                    SymbolName = "ScarfHemShort"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                End If

            Case "Slash Waist"
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "SlashWaistStraightBack"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                Else
                    SymbolName = "SlashWaistShort"
                    PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                End If

        End Select

        ' Neckline finishing: the leotard-type styles depend on the leotard style text. Fitting
        ' Leotard is not listed, so it reaches the general neckline routine.
        Select Case udtStyle.StyleName
            Case "Classic", "Leotard", "Bodysuit"
                Select Case udtStyleText.LeotardStyle
                    Case "Ballerina"
                        ' Collar style 12 adds a ruffle and 22 a flounce. Any other collar style
                        ' adds nothing for these shoulder styles.
                        Select Case udtStyle.CollarStyle
                            Case 12
                                SymbolName = "CrissCrossRuffle"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Case 22
                                SymbolName = "CrissCrossFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        End Select

                    Case "One Shoulder"
                        Select Case udtStyle.CollarStyle
                            Case 12
                                SymbolName = "OneshoulderRuffle"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Case 22
                                SymbolName = "OneShoulderFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        End Select

                    Case "Shoulder Drape"
                        Select Case udtStyle.CollarStyle
                            Case 12
                                SymbolName = "ShoulderDrapeRuffle"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Case 22
                                SymbolName = "ShoulderDrapeFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        End Select

                    Case "Bandeau"
                        ' Bandeau closure 1 and 3 each add their own back closure symbol. The
                        ' ruffle or flounce check that follows is independent of the closure.
                        Select Case udtStyle.UClosure
                            Case 1
                                SymbolName = "SngBandeau"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Case 3
                                SymbolName = "ZipBandeau"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        End Select

                        Select Case udtStyle.CollarStyle
                            Case 12
                                SymbolName = "BandeauRuffle"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                            Case 22
                                SymbolName = "BandeauFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, BodeyPos)
                        End Select

                    ' Halter and Spaghetti Strap get no neckline here. The spaghetti zip case
                    ' already added its neckline extension in the upper-body section.
                    Case "Halter", "Spaghetti Strap"


                    ' Every other leotard style, Classic and Raglan included, uses the general
                    ' back neckline routine.
                    Case Else
                        GetNecklineBackDrawing()

                End Select

            ' Yoga Top and Hoodie get no extra neckline; their necks come from CrossoverTopBack
            ' and HoodieBack.
            Case "Yoga Top", "Hoodie"


            Case Else
                GetNecklineBackDrawing()

        End Select

        ' Sleeves are drawn only when SleeveStyle is above zero. This includes styles 27 and 49,
        ' which skipped the arm outline at the top.
        Select Case udtStyle.StyleName
            Case "Classic", "Leotard", "Bodysuit"
                Select Case udtStyleText.LeotardStyle
                    Case "One Shoulder"
                        ' One Shoulder uses the separate left-sleeve routine rather than the
                        ' general sleeve routine.
                        If udtStyle.SleeveStyle > 0 Then
                            GetSleeveLeftBackDrawing()
                        End If

                    Case Else
                        If udtStyle.SleeveStyle > 0 Then
                            GetSleeveBackDrawing()
                        End If

                End Select

            ' Yoga Top never gets a sleeve drawing, whatever the sleeve style is.
            Case "Yoga Top"


            Case Else
                ' All other styles, Fitting Leotard included, use the general sleeve routine when
                ' a sleeve style is set.
                If udtStyle.SleeveStyle > 0 Then
                    GetSleeveBackDrawing()
                End If

        End Select

        ' The hemline treatment is the last layer and is added only when a treatment is selected.
        If udtStyle.HemlineTreatment > 0 Then
            GetHemlineTreatmentBackDrawing()
        End If

        ' Shows the canvas only after every symbol and helper drawing has been added.
        gsDrawBackCAD.Visible = True
        ' Zooms after the final placement, so the view fits the extent of all the symbols.
        gsDrawBackCAD.ZoomAllTool()

    End Sub
	
End Module
