' Draws waist-related pattern pieces into the active CAD drawing. It covers casings above the
' waistline of skirt, pant, detached and pocket pieces in plain, one-dart (gored) and two-dart
' (ten-gored) forms. It also covers empire-waist seamlines, ribbing and tie waistbands, side
' button closures, sideseam plackets, a side gusset and a cut-on fly. Each routine picks its
' branch from the global records udtStyle, udtSetting and udtStyleText and from giGarmentType,
' derives corner and mid points, and emits lines through AddLineBP, DrawMarkings and related
' helpers. It switches layer and colour with gActiveCAD so each gore's lines land on its own
' layer. Module fields are shared state: top points left by one casing call are read by later
' routines, and the waist lengths the casing routines store in gdFWaistLength and gdBWaistLength
' feed RibbingWaistband. Empire routines refill the module's waist points from the dimension
' getters, then hand each layer to SeparatePieces.
Option Strict Off
Option Explicit On
''' <summary>
''' Every Private field below has one module-wide copy, so a value written by one routine stays
''' until another routine overwrites it; routines that declare a parameter or local with the same
''' name work on that instead and leave the field alone.
''' </summary>
Module modWaistlines
	
	''' <summary>
	''' Hem depth chosen by the two sideseam placket routines: SeamAll when the relevant hemline
	''' option is above zero, otherwise HemWidth; it is always written before the hem lines that
	''' read it.
	''' </summary>
	Private HemAllowance As Double
	''' <summary>
	''' dpP0, dpP1 and dpP2 are scratch points reassigned coordinate by coordinate just before each
	''' drawing call, so nothing may depend on what they held when a routine starts.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
	''' <summary>
	''' FDart, BDart and SDart, like the mid-hip, crotch, grain and hem fields, are output targets
	''' passed to GetPantDimensions by the empire routines.
	''' </summary>
	Private FDart As Double
	Private BDart As Double
	
	Private SDart As Double
	
	Private FMidHip As modStructures.Point2d
	Private BMidHip As modStructures.Point2d
	Private FCrotchPt As modStructures.Point2d
	Private BCrotchPt As modStructures.Point2d
	Private FCrotchExt As Double
	Private BCrotchExt As Double
	Private FMidCrotch As modStructures.Point2d
	Private BMidCrotch As modStructures.Point2d
	
	Private FHem As Double
	Private BHem As Double
	Private FGrain As Double
	Private BGrain As Double
	
	
	''' <summary>
	''' Module copies of the waist points. The empire routines refill them through the dimension
	''' getters and then reset the center waist points themselves; casing routines whose parameters
	''' carry these names see the parameter, not the field.
	''' </summary>
	Private CfWaistPt As modStructures.Point2d
	Private CbWaistPt As modStructures.Point2d
	''' <summary>
	''' Front and back chest, waist and hip widths, filled by GetChest, GetWaist, GetHip or the
	''' dimension getters and passed on to GetSkirtFrontSideWaist and GetSkirtBackSideWaist.
	''' </summary>
	Private FChest As Double
	Private BChest As Double
	Private FWaist As Double
	Private BWaist As Double
	Private FHip As Double
	Private BHip As Double
	Private FSideWaist As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	Private FSideHip As modStructures.Point2d
	Private BSideHip As modStructures.Point2d
	''' <summary>
	''' Midpoints used only by BackSideButtonClosure to place its two marking segments.
	''' </summary>
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	''' <summary>
	''' Height of the casing or band above the waistline. Each routine sets it only for the LWaist
	''' codes it lists, so for any other code it keeps the value the last routine left.
	''' </summary>
	Private dWaistHeight As Double
	''' <summary>
	''' Top corners of the casing at center front, side seam and center back. The side button
	''' closure routines read CfTopPt and CbTopPt without setting them, so a casing routine must
	''' have run first for those corners to be meaningful.
	''' </summary>
	Private CfTopPt As modStructures.Point2d
	Private SsTopPt As modStructures.Point2d
	Private CbTopPt As modStructures.Point2d
	
	''' <summary>
	''' Side-seam end of the line drawn across the casing, paired with CfMidPt, CbMidPt or a dart
	''' mid point.
	''' </summary>
	Private SsMidPt As modStructures.Point2d
	
	Private CfMidPt As modStructures.Point2d
	Private CbMidPt As modStructures.Point2d
	''' <summary>
	''' Tops of the dart lines at casing height; the gored routines join them to the center and side
	''' top corners so each gore gets its own closed casing outline. The "2" points belong to the
	''' second dart of the ten-gored pieces.
	''' </summary>
	Private RDartMidPt As modStructures.Point2d
	Private LDartMidPt As modStructures.Point2d
	Private RDart2MidPt As modStructures.Point2d
	Private LDart2MidPt As modStructures.Point2d
	''' <summary>
	''' Ends of the across-casing line over each dart; FMid2Pt and BMid2Pt serve the second dart.
	''' </summary>
	Private FMidPt As modStructures.Point2d
	Private BMidPt As modStructures.Point2d
	Private FMid2Pt As modStructures.Point2d
	Private BMid2Pt As modStructures.Point2d
	''' <summary>
	''' Set only when the back pants waist uses LWaist 2, through LocatePtArc; the branches that
	''' read it run only under that same code.
	''' </summary>
	Private BFacingPt As modStructures.Point2d
    ''' <summary>
    ''' Scratch values for the fitted facing construction in DrawPantsBackCasing.
    ''' </summary>
    Private LegLength As Double
    Private dAngle As Double
    ''' <summary>
    ''' Front and back extension widths from GetExtensions. Several front casing routines zero
    ''' FExtension first, so the mid points and closure lines that add it stay at the center front
    ''' X.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double

    ''' <summary>
    ''' Draws two lines a casing apart across the front, centred on dRaise. dRaise is set only for
    ''' the two listed style names and stays 0 for any other style. giFBodySide 1 runs the lines
    ''' from X 0 toward +dFChest, and any other value mirrors them toward -dFChest.
    ''' </summary>
    Friend Sub DrawFrontWaistCasing(ByVal dFChest As Double)
		'*******************************************************************************************
		'This sub draws the front waist casing from Waist to Hip
		'*******************************************************************************************
		
		
		Dim dRaise As Double
		
		Select Case udtStyle.StyleName
			Case "T1110-W"
				dRaise = udtSetting.RaiseWaist - 1
			Case "D1107-W"
				dRaise = -2
		End Select
		
		Select Case giFBodySide
			Case 1
				'Right hand side

                dpP0.X = 0
                ' The lower and upper lines sit half of (ElasticWidth + 0.25) below and above
                ' dRaise. For example, T1110-W with RaiseWaist 3 and ElasticWidth 0.75 gives
                ' dRaise 2 and lines at Y 1.5 and 2.5, one unit apart.
                dpP0.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
                dpP1.X = dFChest
                dpP1.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
                DrawMarkings(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                dpP1.X = dFChest
                dpP1.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                DrawMarkings(dpP0, dpP1)

			Case Else
				'Left hand side
                dpP0.X = 0
                dpP0.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
                ' Same two Y levels as the right-hand branch, but the end X is negated so the
                ' lines run the other way from the center.
                dpP1.X = -dFChest
                dpP1.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
                DrawMarkings(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                dpP1.X = -dFChest
                dpP1.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                DrawMarkings(dpP0, dpP1)

		End Select
		
	End Sub
	
	''' <summary>
	''' Back counterpart of DrawFrontWaistCasing with the same dRaise rule and Y levels, starting at
	''' X = -gdBodyWidth. For giBBodySide 1 the lines reach -(gdBodyWidth + BChest); otherwise they
	''' reach -(gdBodyWidth - BChest). With gdBodyWidth 20 and BChest 9 that is -29 versus -11.
	''' </summary>
	Friend Sub DrawBackWaistCasing(ByVal BChest As Double)
		'*******************************************************************************************
		'This sub draws the back waist casing from Waist to hip
		'*******************************************************************************************
		
		Dim dRaise As Double
		
		Select Case udtStyle.StyleName
			Case "T1110-W"
				dRaise = udtSetting.RaiseWaist - 1
			Case "D1107-W"
				dRaise = -2
		End Select
		
		Select Case giBBodySide
			Case 1
				'Right hand side
                dpP0.X = -gdBodyWidth
                dpP0.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
                dpP1.X = -(gdBodyWidth + BChest)
                dpP1.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
				DrawMarkings(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                dpP1.X = -(gdBodyWidth + BChest)
                dpP1.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                DrawMarkings(dpP0, dpP1)
			Case Else
				'Left hand side
                dpP0.X = -gdBodyWidth
                dpP0.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
                dpP1.X = -(gdBodyWidth - BChest)
                dpP1.Y = dRaise - (udtSetting.ElasticWidth + 0.25) / 2
                DrawMarkings(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                dpP1.X = -(gdBodyWidth - BChest)
                dpP1.Y = dRaise + (udtSetting.ElasticWidth + 0.25) / 2
                DrawMarkings(dpP0, dpP1)
		End Select
		
	End Sub
	
	''' <summary>
	''' Draws the front skirt waist edge and, for casing styles, the casing above it. ULength 1
	''' draws only the waistline and ULength 3 hands over to the empire routines. Any other length
	''' builds the casing unless the silhouette is Bikini, which again gets just the bare waistline.
	''' The waist points are ByVal copies, but the top and mid points computed here go into module
	''' fields for later routines.
	''' </summary>
	Friend Sub DrawSkirtFrontCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
		
        Select Case udtStyle.ULength
            Case 1 'Skirt
                AddLineBP(CfWaistPt, FSideWaist)
                ' Side Panel Skirt leaves gdFWaistLength untouched, so the value stored by another
                ' routine stays in force.
                If udtStyle.StyleName <> "Side Panel Skirt" Then
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                End If
            Case 3 'Sun Dress
                ' EmpireSidePanelFront receives the center waist as its MovePt and the side waist
                ' as its dart point; EmpireFront uses only the Y of CfWaistPt to place the
                ' separated piece.
                If udtStyle.StyleName = "Side Panel Skirt" Then
                    EmpireSidePanelFront(CfWaistPt, FSideWaist)
                Else
                    EmpireFront(CfWaistPt, iLayer, iColor)
                End If
            Case Else
                ' The Bikini exit skips the whole casing, leaving FExtension, dWaistHeight and the
                ' top points exactly as an earlier call left them.
                If udtStyleText.Silhouette = "Bikini" Then
                    AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyle.StyleName <> "Side Panel Skirt" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                    Exit Sub
                End If

                ' With FExtension zeroed, CfMidPt keeps the center front X and the closure 2 lines
                ' below start at X = 0.
                FExtension = 0
                gdFHemlineExt = 0

                ' For example, ElasticWidth 1 gives a casing 2 high under code 3, and
                ' WaistbandWidth 1.25 gives 1.75 under code 10.
                Select Case udtStyle.LWaist
                    Case 3
                        dWaistHeight = udtSetting.ElasticWidth * 2
                    Case 10
                        dWaistHeight = udtSetting.WaistbandWidth + 0.5
                End Select

                'CF

                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    'Center Waist
                    Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                    ' When the center front and side drops differ, each top corner is derived from
                    ' the waist points by Locate followed by LinePt with dWaistHeight and
                    ' gdRAngle, rather than by a plain upward offset. The center uses -gdRAngle
                    ' and the side +gdRAngle, and the back routines reverse both signs.
                    LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                    'Side Waist
                    Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                    LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

                    Select Case udtStyle.LWaist
                        Case 3
                            ' Code 3 finds the mid points with LocateMid between waist and top;
                            ' code 10 uses Locate with a distance of 0.5 from the waist instead.
                            LocateMid(FSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        Case 10
                            Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    End Select
                Else
                    ' Equal drops mean the top corners sit straight above the waist points; for
                    ' example, FSideWaist (12, 4) with height 2 gives SsTopPt (12, 6).
                    SsTopPt.X = FSideWaist.X
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight

                    CfTopPt.X = CfWaistPt.X
                    CfTopPt.Y = CfWaistPt.Y + dWaistHeight

                    Select Case udtStyle.LWaist
                        Case 3, 10
                            ' In this level branch both codes put the mid points at half the
                            ' casing height, unlike the slanted branch above.
                            SsMidPt.X = FSideWaist.X
                            SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                            CfMidPt.X = CfWaistPt.X + FExtension
                            CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    End Select
                End If


                If udtSetting.CfDrop = udtSetting.SsDrop Then

                    Select Case udtStyle.LClosure
                        'Skip Buttons, Grommets and Hooks and Eyes
                        Case 2

                            ' With level drops and LClosure 2, a line goes from CfTopPt across to
                            ' X = FExtension and then down to the waist level.
                            dpP0.X = FExtension
                            dpP0.Y = CfTopPt.Y
                            AddLineBP(CfTopPt, dpP0)
                            dpP0.X = FExtension
                            dpP0.Y = CfTopPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = CfWaistPt.Y
                            AddLineBP(dpP0, dpP1)

                    End Select

                End If

                ' The waist seam gets markings rather than a plain line, and its length is stored
                ' for RibbingWaistband and other readers of gdFWaistLength.
                DrawMarkings(CfWaistPt, FSideWaist)
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                'SS
                AddLineBP(FSideWaist, SsTopPt)
                'CF
                AddLineBP(CfTopPt, SsTopPt)

                Select Case udtStyle.LWaist
                    Case 3
                        ' Both codes draw the across-casing line at the mid points computed above.
                        DrawMarkings(CfMidPt, SsMidPt)
                    Case 10
                        DrawMarkings(CfMidPt, SsMidPt)
                        ' Code 10 adds a second across line exactly 0.5 above the waist and a
                        ' circle marking 0.5 in X short of center front and 0.25 above the waist.
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                        DrawMarkings(CfMidPt, SsMidPt)
                        dpP0.X = CfMidPt.X - 0.5
                        dpP0.Y = CfWaistPt.Y + 0.25
                        CircleMarking(dpP0)

                End Select

                ' Closure 3 closes the center front with a plain line. Otherwise, a slanted waist
                ' also gets a plain line, and a level waist gets one for Eight Panel. Any other
                ' style gets a marking run that reaches SeamAll past the casing top.
                Select Case udtStyle.LClosure
                    'Concealed Zipper
                    Case 3
                        AddLineBP(CfWaistPt, CfTopPt)
                        'covered button
                    Case Else

                        If udtSetting.CfDrop <> udtSetting.SsDrop Then
                            AddLineBP(CfWaistPt, CfTopPt)
                        Else

                            Select Case udtStyle.StyleName
                                'Eight Panel has some seam allowance
                                Case "Eight Panel"
                                    AddLineBP(CfWaistPt, CfTopPt)
                                Case Else
                                    dpP1.X = CfTopPt.X
                                    dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                                    DrawMarkings(CfWaistPt, dpP1)
                            End Select
                        End If
                End Select

        End Select

    End Sub
	
	''' <summary>
	''' Back counterpart of DrawSkirtFrontCasing with center back and back side points and mirrored
	''' gdRAngle signs. Unlike the front it resets no extension, and it stores gdBWaistLength in the
	''' casing path only when the style is not Side Panel Skirt. The plain center back line is
	''' triggered by LClosure 4 rather than 3.
	''' </summary>
	Friend Sub DrawSkirtBackCasing(ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
		
		
        Select Case udtStyle.ULength
            Case 1 'Skirt
                AddLineBP(CbWaistPt, BSideWaist)
                If udtStyle.StyleName <> "Side Panel Skirt" Then
                    gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End If
            Case 3 'Sun Dress
                If udtStyle.StyleName = "Side Panel Skirt" Then
                    ' EmpireSidePanelBack gets the center back waist as MovePt and the side waist
                    ' as its dart point; EmpireBack uses only the Y of CbWaistPt.
                    EmpireSidePanelBack(CbWaistPt, BSideWaist)
                Else
                    EmpireBack(CbWaistPt, iLayer, iColor)
                End If

            Case Else
                If udtStyleText.Silhouette = "Bikini" Then
                    AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyle.StyleName <> "Side Panel Skirt" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                    Exit Sub
                End If


		        Select Case udtStyle.LWaist
			        Case 3
				        dWaistHeight = udtSetting.ElasticWidth * 2
			        Case 10
				        dWaistHeight = udtSetting.WaistbandWidth + 0.5
		        End Select
		
		
		        'CB
                If udtSetting.CbDrop <> udtSetting.SsDrop Then
                    'Center Waist
                    Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                    ' Same slanted construction as the front, but the center uses +gdRAngle and
                    ' the side -gdRAngle, mirroring the front pieces.
                    LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                    'Side Waist
                    Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                    LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

                    Select Case udtStyle.LWaist
                        Case 3
                            LocateMid(BSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                        Case 10
                            Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)

                    End Select
                Else
                    ' Level drops put the back top corners straight above the waist points.
                    SsTopPt.X = BSideWaist.X
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    CbTopPt.X = CbWaistPt.X
                    CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                    Select Case udtStyle.LWaist
                        Case 3, 10
                            SsMidPt.X = BSideWaist.X
                            SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                            CbMidPt.X = CbWaistPt.X
                            CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2

                    End Select
		        End If

		
		        ' The back waist seam gets markings; its length is skipped for Side Panel Skirt,
		        ' as in the plain ULength 1 path.
		        DrawMarkings(CbWaistPt, BSideWaist)
		
                If udtStyle.StyleName <> "Side Panel Skirt" Then
                    gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End If
		
		        'SS
		        AddLineBP(BSideWaist, SsTopPt)
		        'CB
		        AddLineBP(CbTopPt, SsTopPt)

                Select Case udtStyle.LWaist
                    Case 3
                        DrawMarkings(CbMidPt, SsMidPt)
                    Case 10
                        DrawMarkings(CbMidPt, SsMidPt)
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                        DrawMarkings(CbMidPt, SsMidPt)

                End Select

                Select Case udtStyle.LClosure
                        'Concealed Zipper and Hook and Bar
                    Case 4
                        AddLineBP(CbWaistPt, CbTopPt)

                    Case Else

                        If udtSetting.CbDrop <> udtSetting.SsDrop Then
                            AddLineBP(CbWaistPt, CbTopPt)

                        Else
                            Select Case udtStyle.StyleName
                                Case "Side Panel Skirt"
                                    ' For Side Panel Skirt the marking run is used only when the
                                    ' center back top sits at exactly X = -gdBodyWidth, tested by
                                    ' floating-point equality; any other X gets a plain line.
                                    If CbTopPt.X = -gdBodyWidth Then
                                        dpP1.X = CbTopPt.X
                                        dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                                        DrawMarkings(CbWaistPt, dpP1)
                                    Else
                                        AddLineBP(CbWaistPt, CbTopPt)
                                    End If

                                Case Else
                                    dpP1.X = CbTopPt.X
                                    dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                                    DrawMarkings(CbWaistPt, dpP1)

                            End Select
                        End If

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Front casing for a skirt split at the dart point RDart1 into a center front gore and a side
    ''' front gore. Center gore lines use the layer current on entry; the side gore goes on layer
    ''' 109 with colLSFront. The routine finishes on layer 108 with colLFront. ULength 1 and 2 draw
    ''' only the two waist segments, ULength 3 hands over to EmpirePrincessFront, and Bikini behaves
    ''' like ULength 1.
    ''' </summary>
    Friend Sub DrawSkirtGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Integer, ByVal iSColor As System.Drawing.Color)

        Select Case udtStyle.ULength
            Case 1, 2
                ' The waistline is drawn in two pieces meeting at RDart1 so each gore's layer
                ' receives its own segment, while the stored length still spans center front to
                ' side waist.
                AddLineBP(CfWaistPt, RDart1)
                gActiveCAD.SetLayer(-1, 109) 'th = layer number

                gActiveCAD.SetColor(-1, colLSFront)
                AddLineBP(FSideWaist, RDart1)
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)

                If udtStyle.StyleName <> "Side Panel Skirt" Then
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                End If

            Case 3
                EmpirePrincessFront(CfWaistPt, iLayer, iColor, iSLayer, iSColor)

            Case Else
                If udtStyleText.Silhouette = "Bikini" Then
                    AddLineBP(CfWaistPt, RDart1)
                    gActiveCAD.SetLayer(-1, 109) 'th = layer number


                    gActiveCAD.SetColor(-1, colLSFront)

                    AddLineBP(FSideWaist, RDart1)

                    gActiveCAD.SetLayer(-1, 108)

                    gActiveCAD.SetColor(-1, colLFront)

                    If udtStyle.StyleName <> "Side Panel Skirt" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                    Exit Sub
                End If

                Select Case udtStyle.LWaist
                    Case 3
                        dWaistHeight = udtSetting.ElasticWidth * 2
                    Case 10
                        dWaistHeight = udtSetting.WaistbandWidth + 0.5
                End Select

                'CF Drop Hem not equal SS Drop Hem
                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    'center Waist 
                    Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                    LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

                    'side Waist
                    Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                    LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

                    'Dart at same height as center waist
                    Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                    ' The dart top is built like the center top, with CfWaistPt as direction and
                    ' +gdRAngle, so the three top points share the casing height.
                    LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)

                    Select Case udtStyle.LWaist
                        Case 3
                            LocateMid(FSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                            LocateMid(RDart1, RDartMidPt, FMidPt)
                        Case 10
                            Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                            Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    End Select
                Else
                    SsTopPt.X = FSideWaist.X
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    CfTopPt.X = CfWaistPt.X
                    CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                    ' Level drops put the dart top straight above RDart1.
                    RDartMidPt.X = RDart1.X
                    RDartMidPt.Y = RDart1.Y + dWaistHeight
                    Select Case udtStyle.LWaist
                        Case 3
                            SsMidPt.X = FSideWaist.X
                            SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                            CfMidPt.X = CfWaistPt.X
                            CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                            ' FMidPt takes its Y from the center front waist, not from RDart1, so
                            ' on a level waist it lines up with CfMidPt.
                            FMidPt.X = RDartMidPt.X
                            FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                        Case 10
                            SsMidPt.X = FSideWaist.X
                            SsMidPt.Y = FSideWaist.Y + 0.5
                            CfMidPt.X = CfWaistPt.X
                            CfMidPt.Y = CfWaistPt.Y + 0.5
                            FMidPt.X = RDartMidPt.X
                            FMidPt.Y = CfWaistPt.Y + 0.5
                    End Select
                End If

                'front; waistline
                DrawMarkings(CfWaistPt, RDart1)
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                'front; dart
                AddLineBP(RDart1, RDartMidPt)

                ' CfTopPt to RDartMidPt is the top edge of the center gore's casing; the side
                ' gore's top edge is drawn later from SsTopPt.
                AddLineBP(CfTopPt, RDartMidPt)

                Select Case udtStyle.LWaist
                    Case 3, 10
                        DrawMarkings(CfMidPt, FMidPt)
                End Select

                'front; center
                Select Case udtStyle.LClosure
                    ' Same center front rule as the plain skirt: closure 3 or a slanted waist gets
                    ' a plain line, a level waist gets a marking run reaching SeamAll past the
                    ' top.
                    Case 3 'Concealed Zipper
                        AddLineBP(CfWaistPt, CfTopPt)
                    Case Else
                        If udtSetting.CfDrop <> udtSetting.SsDrop Then
                            AddLineBP(CfWaistPt, CfTopPt)
                        Else
                            dpP1.X = CfTopPt.X
                            dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                            DrawMarkings(CfWaistPt, dpP1)
                        End If
                End Select

                ' From here to the layer reset every line belongs to the side front gore.
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)

                'side front; dart
                DrawMarkings(RDart1, FSideWaist)
                AddLineBP(FSideWaist, SsTopPt)
                AddLineBP(SsTopPt, RDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3, 10
                        DrawMarkings(SsMidPt, FMidPt)
                End Select
                ' The dart edge is drawn a second time on this layer so the side gore's outline is
                ' closed independently of the center gore's.
                AddLineBP(RDart1, RDartMidPt)

                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawSkirtGoredFrontCasing, split at LDart1. The center back gore uses
    ''' the entry layer and the side back gore layer 113 with colLSBack. It ends on layer 112 with
    ''' colLBack. Dart tops use -gdRAngle to mirror the front.
    ''' </summary>
    Friend Sub DrawSkirtGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Integer, ByVal iSColor As System.Drawing.Color)

        Select Case udtStyle.ULength
            Case 1, 2
                ' Two waist segments meeting at LDart1, one per gore layer.
                AddLineBP(CbWaistPt, LDart1)  'add from waist to corner of cb waistline

                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
                AddLineBP(LDart1, BSideWaist) 'add from dart corner to side waist
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
                If udtStyle.StyleName <> "Side Panel Skirt" Then
                    gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End If
            Case 3
                EmpirePrincessBack(CbWaistPt, iLayer, iColor, iSLayer, iSColor)

            Case Else
                If udtStyleText.Silhouette = "Bikini" Then
                    AddLineBP(CbWaistPt, LDart1)
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    AddLineBP(LDart1, BSideWaist)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)

                    If udtStyle.StyleName <> "Side Panel Skirt" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                    Exit Sub
                End If
                Select Case udtStyle.LWaist
                    Case 3
                        dWaistHeight = udtSetting.ElasticWidth * 2
                    Case 10
                        dWaistHeight = udtSetting.WaistbandWidth + 0.5
                End Select


                'back CB Drop Hem not equal SS Drop Hem
                If udtSetting.CbDrop <> udtSetting.SsDrop Then

                    'center Waist 
                    Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                    LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

                    'side Waist
                    Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                    LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

                    'Dart at same height as center waist
                    Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
                    ' The dart top is derived toward CbWaistPt with -gdRAngle, matching the center
                    ' back sign convention.
                    LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)

                    Select Case udtStyle.LWaist
                        Case 3
                            LocateMid(BSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                            LocateMid(LDart1, LDartMidPt, BMidPt)
                        Case 10
                            Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                            Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    End Select
                Else
                    SsTopPt.X = BSideWaist.X
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    CbTopPt.X = CbWaistPt.X
                    CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                    LDartMidPt.X = LDart1.X
                    LDartMidPt.Y = LDart1.Y + dWaistHeight

                    Select Case udtStyle.LWaist
                        Case 3
                            SsMidPt.X = BSideWaist.X
                            SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                            CbMidPt.X = CbWaistPt.X
                            CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                            ' On a level waist BMidPt aligns in Y with CbMidPt because both take
                            ' the center back waist Y.
                            BMidPt.X = LDartMidPt.X
                            BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                        Case 10
                            SsMidPt.X = BSideWaist.X
                            SsMidPt.Y = BSideWaist.Y + 0.5
                            CbMidPt.X = CbWaistPt.X
                            CbMidPt.Y = CbWaistPt.Y + 0.5
                            BMidPt.X = LDartMidPt.X
                            BMidPt.Y = CbWaistPt.Y + 0.5
                    End Select
                End If

                'back waistline
                DrawMarkings(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

                'back dart
                AddLineBP(LDart1, LDartMidPt)
                AddLineBP(CbTopPt, LDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3, 10
                        DrawMarkings(CbMidPt, BMidPt)
                End Select

                'back center
                Select Case udtStyle.LClosure
                    ' Closure 4 or a slanted waist gets a plain center back line; a level waist
                    ' gets a marking run SeamAll past the top.
                    Case 4 'Concealed Zipper
                        AddLineBP(CbWaistPt, CbTopPt)
                    Case Else
                        If udtSetting.CbDrop <> udtSetting.SsDrop Then
                            AddLineBP(CbWaistPt, CbTopPt)
                        Else
                            dpP1.X = CbTopPt.X
                            dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                            DrawMarkings(CbWaistPt, dpP1)
                        End If
                End Select

                ' Side back gore lines, closed with its own copy of the dart edge.
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)

                'back side waist; dart
                DrawMarkings(LDart1, BSideWaist)
                AddLineBP(BSideWaist, SsTopPt)
                AddLineBP(SsTopPt, LDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3, 10
                        DrawMarkings(SsMidPt, BMidPt)
                End Select
                AddLineBP(LDart1, LDartMidPt)

                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

    End Sub

    ''' <summary>
    ''' Front casing for three gores separated by RDart1 and RDart2: center front on the entry
    ''' layer, a middle gore on layer 109 with colLSFront, and a side gore on layer 110 with
    ''' colLSSFront. It ends back on layer 108. No ULength or Bikini check is made, so the casing is
    ''' always built.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d)


        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            'center Waist 
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

            'side Waist
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

            'Dart at same height as center waist
            Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            ' Both dart tops are derived toward CfWaistPt with +gdRAngle at the casing height,
            ' matching the side top.
            LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
            'Dart at same height as center waist
            Locate(RDart2, CfWaistPt, dWaistHeight, RDart2MidPt)
            LinePt(RDart2, RDart2MidPt, dWaistHeight, gdRAngle, RDart2MidPt)

            Select Case udtStyle.LWaist
                Case 3
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    LocateMid(RDart1, RDartMidPt, FMidPt)
                    LocateMid(RDart2, RDart2MidPt, FMid2Pt)
                Case 10
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Locate(RDart2, RDart2MidPt, 0.5, FMid2Pt)
            End Select

        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            ' Level waist: both dart tops sit straight above their darts.
            RDartMidPt.X = RDart1.X
            RDartMidPt.Y = RDart1.Y + dWaistHeight
            RDart2MidPt.X = RDart2.X
            RDart2MidPt.Y = RDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    ' FMid2Pt, like FMidPt, takes its Y from the center front waist so all
                    ' across-line ends align on a level waist.
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + 0.5
            End Select
        End If

        'front; waistline
        DrawMarkings(CfWaistPt, RDart1)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        'front dart
        AddLineBP(RDart1, RDartMidPt)

        AddLineBP(CfTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(CfMidPt, FMidPt)
        End Select

        'front:center
        Select Case udtStyle.LClosure
            ' Closure 3 or a slanted waist gets a plain center line; otherwise a marking run
            ' reaches SeamAll past the top.
            Case 3 'Concealed Zipper
                AddLineBP(CfWaistPt, CfTopPt)
            Case Else
                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    AddLineBP(CfWaistPt, CfTopPt)
                Else
                    dpP1.X = CfTopPt.X
                    dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                    DrawMarkings(CfWaistPt, dpP1)
                End If
        End Select

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        'side front; princess dart
        DrawMarkings(RDart1, RDart2)
        AddLineBP(RDart1, RDartMidPt)
        ' The middle gore's top edge joins the two dart tops, and its across line runs between
        ' FMidPt and FMid2Pt.
        AddLineBP(RDartMidPt, RDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(FMidPt, FMid2Pt)
        End Select
        AddLineBP(RDart2, RDart2MidPt)
        ' The side gore is bounded by RDart2, the side seam and the top from SsTopPt to
        ' RDart2MidPt.
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)

        'front side
        DrawMarkings(RDart2, FSideWaist)
        AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(SsTopPt, RDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(SsMidPt, FMid2Pt)
        End Select
        AddLineBP(RDart2, RDart2MidPt)
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

    ''' <summary>
    ''' Back counterpart of the ten-gored front: middle gore on layer 113 with colLSBack and side
    ''' gore on layer 114 with colLSSBack, ending on layer 112. Dart tops use -gdRAngle.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d)

        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        'back CB Drop Hem not equal SS Drop Hem
        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            'center Waist 
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

            'side Waist
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

            'Dart at same height as center waist
            Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            ' Both back dart tops are derived toward CbWaistPt with -gdRAngle.
            LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
            'Dart2 at same height as center waist
            Locate(LDart2, CbWaistPt, dWaistHeight, LDart2MidPt)
            LinePt(LDart2, LDart2MidPt, dWaistHeight, -gdRAngle, LDart2MidPt)

            Select Case udtStyle.LWaist
                Case 3
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    LocateMid(LDart1, LDartMidPt, BMidPt)
                    LocateMid(LDart2, LDart2MidPt, BMid2Pt)
                Case 10
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Locate(LDart2, LDart2MidPt, 0.5, BMid2Pt)
            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            LDartMidPt.X = LDart1.X
            LDartMidPt.Y = LDart1.Y + dWaistHeight
            LDart2MidPt.X = LDart2.X
            LDart2MidPt.Y = LDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + 0.5
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + 0.5
            End Select
        End If

        'back waistline
        DrawMarkings(CbWaistPt, LDart1)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        'back dart
        AddLineBP(LDart1, LDartMidPt)
        AddLineBP(CbTopPt, LDartMidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(CbMidPt, BMidPt)
        End Select

        'back:center
        Select Case udtStyle.LClosure
            ' Closure 4 or a slanted waist gets a plain center back line; otherwise a marking run
            ' reaches SeamAll past the top.
            Case 4 'Concealed Zipper
                AddLineBP(CbWaistPt, CbTopPt)
            Case Else
                If udtSetting.CbDrop <> udtSetting.SsDrop Then
                    AddLineBP(CbWaistPt, CbTopPt)
                Else
                    dpP1.X = CbTopPt.X
                    dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                    DrawMarkings(CbWaistPt, dpP1)

                End If
        End Select

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        'back side waist; princes dart
        DrawMarkings(LDart1, LDart2)
        ' The middle back gore is closed by both dart edges and the top segment between their
        ' tops.
        AddLineBP(LDart2, LDart2MidPt)
        AddLineBP(LDart2MidPt, LDartMidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(BMidPt, BMid2Pt)
        End Select
        AddLineBP(LDart1, LDartMidPt)

        ' Side back gore: LDart2 to the side seam, with its own copy of the LDart2 edge.
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        'back side
        DrawMarkings(LDart2, BSideWaist)
        AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(SsTopPt, LDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(SsMidPt, BMid2Pt)
        End Select
        AddLineBP(LDart2, LDart2MidPt)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub

    ''' <summary>
    ''' Front pants waist. For giGarmentType 10 it draws only the waistline or an empire piece on
    ''' layer 108 with colLFront, and ULength values outside 1 to 3 draw nothing. Other types build
    ''' a casing like the skirt front, except that Palazzo always takes the slanted branch and the
    ''' center front is always closed with a plain line.
    ''' </summary>
    Friend Sub DrawPantsFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d)

        If giGarmentType = 10 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyle.StyleName <> "Side Panel Pants" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case 3
                    If udtStyle.StyleName = "Side Panel Pants" Then
                        EmpireSidePanelFront(CfWaistPt, FSideWaist)
                    Else
                        ' The empire front is given layer 108 and colLFront directly rather than
                        ' caller-supplied values.
                        EmpireFront(CfWaistPt, 108, colLFront)
                    End If

            End Select
        Else

            ' Zeroing FExtension keeps CfMidPt and the closure 2 lines at the center front X.
            FExtension = 0
            gdFHemlineExt = 0

            Select Case udtStyle.LWaist
                Case 3
                    dWaistHeight = udtSetting.ElasticWidth * 2
                Case 10
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
            End Select


            'CF
            If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.StyleName = "Palazzo" Then
                'center Waist 
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                ' Slanted construction, also forced for Palazzo even when the drops match.
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                'side Waist
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case 3
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    Case 10
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                End Select
            Else
                SsTopPt.X = FSideWaist.X
                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X
                CfTopPt.Y = CfWaistPt.Y + dWaistHeight

                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        ' Under code 3 the mid points sit at half height; under code 10 they sit
                        ' 0.5 above the waist.
                        CfMidPt.X = CfWaistPt.X + FExtension
                        CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                End Select
            End If

            If udtSetting.CfDrop = udtSetting.SsDrop Then
                Select Case udtStyle.LClosure
                    Case 2

                        ' With level drops and LClosure 2, extension lines run from CfTopPt across
                        ' to X = FExtension and down to the waist level.
                        dpP0.X = FExtension
                        dpP0.Y = CfTopPt.Y
                        AddLineBP(CfTopPt, dpP0)
                        dpP0.X = FExtension
                        dpP0.Y = CfTopPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                End Select
            End If
            ' The waist seam gets markings, and its length is always stored for the non-type-10
            ' path.
            DrawMarkings(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            'SS
            AddLineBP(FSideWaist, SsTopPt)
            'CF
            AddLineBP(CfTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawMarkings(CfMidPt, SsMidPt)
            End Select

            'CF
            AddLineBP(CfWaistPt, CfTopPt)

        End If

    End Sub

    ''' <summary>
    ''' Back pants waist. Types 5 and 10 get the bare waistline or an empire piece, plus back waist
    ''' darts when NumBTorsoDarts is above zero and the style is not Side Panel. Other types compute
    ''' a top edge for casing, waistband or facing. The slanted construction is used when the drops
    ''' differ, WildCut is set, or the style is Palazzo.
    ''' </summary>
    Friend Sub DrawPantsBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)

        If giGarmentType = 5 Or giGarmentType = 10 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyle.StyleName <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                Case 3
                    If udtStyle.StyleName = "Side Panel" Then
                        EmpireSidePanelBack(CbWaistPt, BSideWaist)
                    Else
                        EmpireBack(CbWaistPt, 112, colLBack)
                    End If
            End Select
            If udtStyle.NumBTorsoDarts > 0 And udtStyle.StyleName <> "Side Panel" Then
                JumpsuitBackWaistDarts(CbWaistPt)
            End If
        Else
            Select Case udtStyle.LWaist

                Case 3
                    dWaistHeight = udtSetting.ElasticWidth * 2
                Case 10
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5
                    ' Code 5 uses WaistbandWidth with no added 0.5, and code 2 uses FacingWidth.
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2
                    dWaistHeight = udtSetting.FacingWidth
                    ' dpP1 sits 0.25 above BSideHip; LocatePtArc takes BSideWaist, this point,
                    ' BSideHip and FacingWidth and writes BFacingPt, which the facing branches
                    ' below need.
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25

                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)


                ' Code 4 sets no height, so dWaistHeight keeps its earlier value for the generic
                ' top computation.
                Case 4

            End Select

            'back CB Drop Hem not equal SS Drop Hem
            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Or udtStyle.StyleName = "Palazzo" Then

                'center Waist 
                Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                'side Waist
                Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

                Select Case udtStyle.LWaist
                    Case 3
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    Case 10
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)

                    Case 5 'Elastic
                        ' Code 5 overrides the slanted side top with a point 1 unit in X from the
                        ' side waist at full height; for example, BSideWaist (-32, 5) with
                        ' WaistbandWidth 1.5 gives (-31, 6.5).
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                ' An unfitted facing puts the side top straight above the side
                                ' waist.
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight

                            Case Else
                                ' Fitted facing: dpP0 is FacingWidth below the center back waist.
                                ' The CalcAngle result for the center back, dpP0 and BSideWaist is
                                ' doubled, and LinePt runs twice FacingWidth from the center back
                                ' at that angle to give CbTopPt.
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)

                                ' LegLength is the distance from dpP0 to BFacingPt; Locate then
                                ' places SsTopPt that far from CbTopPt, toward the side top the
                                ' slanted construction produced above.
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)

                        End Select
                    ' Code 4 keeps the generic slanted top points.
                    Case 4
                        'No Waist band or facing
                End Select

            Else
                SsTopPt.X = BSideWaist.X
                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X
                CbTopPt.Y = CbWaistPt.Y + dWaistHeight

                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                    Case 5
                        ' Side Panel keeps the side top straight above the waist; other styles
                        ' shift it 1 unit in X, as in the slanted branch.
                        Select Case udtStyle.StyleName
                            Case "Side Panel"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BSideWaist.X + 1
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        End Select
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                ' The side top mirrors BFacingPt across the side waist level: for
                                ' example, BFacingPt.Y 5 and BSideWaist.Y 7 give 5 + (7 - 5) * 2 =
                                ' 9.
                                SsTopPt.X = BFacingPt.X
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2

                                ' The center back top is raised to the same Y so the top edge is
                                ' level.
                                CbTopPt.Y = SsTopPt.Y

                        End Select
                    Case 4
                        'No Waist band or facing
                End Select
            End If

            ' The waist seam gets markings; its length is stored unless the style is Side Panel.
            DrawMarkings(CbWaistPt, BSideWaist)
            If udtStyle.StyleName <> "Side Panel" Then
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            End If

            'SS
            AddLineBP(BSideWaist, SsTopPt)
            'CB
            AddLineBP(CbTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawMarkings(CbMidPt, SsMidPt)
            End Select
            ' The center back is always closed with a plain line in this path.
            AddLineBP(CbWaistPt, CbTopPt)

        End If

    End Sub

    ''' <summary>
    ''' Front pants waist split at RDart1. Type 10 draws only the two waist segments on layers 108
    ''' and 109 or an empire princess piece for ULength 3. Other types build the gored casing like
    ''' the skirt version, but always close the center front with a plain line and ignore the
    ''' closure type.
    ''' </summary>
    Friend Sub DrawPantsGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d)

        If giGarmentType = 10 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CfWaistPt, RDart1)
                    gActiveCAD.SetLayer(-1, 109) 'th = layer number


                    gActiveCAD.SetColor(-1, colLSFront)
                    AddLineBP(FSideWaist, RDart1)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)

                    If udtStyle.StyleName <> "Side Panel Pants" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If

                Case 3
                    ' The empire princess front is given fixed layers 108 and 109 with their
                    ' colours.
                    EmpirePrincessFront(CfWaistPt, 108, colLFront, 109, colLSFront)

            End Select
        Else
            Select Case udtStyle.LWaist
                Case 3
                    dWaistHeight = udtSetting.ElasticWidth * 2
                Case 10
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
            End Select


            'CF Drop Hem not equal SS Drop Hem
            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                'center Waist 
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                'side Waist
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                'Dart at same height as center waist
                Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                ' The dart top is built toward CfWaistPt with +gdRAngle, matching the side top.
                LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        LocateMid(RDart1, RDartMidPt, FMidPt)
                    Case 10
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                        Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                End Select
            Else
                SsTopPt.X = FSideWaist.X
                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X
                CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                RDartMidPt.X = RDart1.X
                RDartMidPt.Y = RDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                        ' FMidPt shares the center front waist Y so it aligns with CfMidPt on a
                        ' level waist.
                        FMidPt.X = RDartMidPt.X
                        FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                        FMidPt.X = RDartMidPt.X
                        FMidPt.Y = CfWaistPt.Y + 0.5
                End Select
            End If

            'front: waistline
            DrawMarkings(CfWaistPt, RDart1)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            'front: dart
            AddLineBP(RDart1, RDartMidPt)
            AddLineBP(CfTopPt, RDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawMarkings(CfMidPt, FMidPt)
            End Select

            'front: center
            AddLineBP(CfWaistPt, CfTopPt)


            ' Side front gore lines, closed with its own copy of the dart edge, then the layer
            ' returns to 108.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            'side front: dart
            DrawMarkings(RDart1, FSideWaist)
            AddLineBP(FSideWaist, SsTopPt)
            AddLineBP(SsTopPt, RDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawMarkings(SsMidPt, FMidPt)
            End Select
            AddLineBP(RDart1, RDartMidPt)


            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

        End If

    End Sub

    ''' <summary>
    ''' Back pants waist split at LDart1. Type 10 draws only the two waist segments or an empire
    ''' princess piece. Other types build the gored casing, taking the slanted branch when the drops
    ''' differ or WildCut is set, and always close the center back with a plain line.
    ''' </summary>
    Friend Sub DrawPantsGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d)

        If giGarmentType = 10 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CbWaistPt, LDart1)
                    gActiveCAD.SetLayer(-1, 113)

                    gActiveCAD.SetColor(-1, colLSBack)
                    AddLineBP(LDart1, BSideWaist)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)

                    If udtStyle.StyleName <> "Side Panel Pants" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If

                Case 3
                    ' The empire princess back is given fixed layers 112 and 113 with their
                    ' colours.
                    EmpirePrincessBack(CbWaistPt, 112, colLBack, 113, colLSBack)
            End Select
        Else
            Select Case udtStyle.LWaist

                Case 3
                    dWaistHeight = udtSetting.ElasticWidth * 2
                Case 10
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
            End Select

            'back CB Drop Hem not equal SS Drop Hem
            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then

                'center Waist 
                Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                'side Waist
                Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                'Dart at same height as center waist
                Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
                ' The dart top is built toward CbWaistPt with -gdRAngle.
                LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)

                Select Case udtStyle.LWaist
                    Case 3
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                        LocateMid(LDart1, LDartMidPt, BMidPt)
                    Case 10
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                        Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                End Select

            Else
                SsTopPt.X = BSideWaist.X
                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X
                CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                LDartMidPt.X = LDart1.X
                LDartMidPt.Y = LDart1.Y + dWaistHeight

                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                        BMidPt.X = LDartMidPt.X
                        BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                        BMidPt.X = LDartMidPt.X
                        BMidPt.Y = CbWaistPt.Y + 0.5
                End Select
            End If

            'back waist: waistline
            DrawMarkings(CbWaistPt, LDart1)
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            'back dart
            AddLineBP(LDart1, LDartMidPt)
            AddLineBP(CbTopPt, LDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawMarkings(CbMidPt, BMidPt)
            End Select

            'back center
            AddLineBP(CbWaistPt, CbTopPt)

            ' Side back gore lines, closed with its own copy of the dart edge, then the layer
            ' returns to 112.
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)

            'back side waist; dart
            DrawMarkings(LDart1, BSideWaist)
            AddLineBP(BSideWaist, SsTopPt)
            AddLineBP(SsTopPt, LDartMidPt)

            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawMarkings(SsMidPt, BMidPt)
            End Select
            AddLineBP(LDart1, LDartMidPt)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
        End If


    End Sub

    ''' <summary>
    ''' Ten-gored pants front, built like the ten-gored skirt front. The layer order for the outer
    ''' gores is swapped: the middle gore goes on layer 110 with colLSSFront and the side gore on
    ''' layer 109 with colLSFront. The center front is always closed with a plain line.
    ''' </summary>
    Friend Sub DrawPantsTenGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d)


        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select


        'center Waist 
        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            'side Waist
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            'Dart at same height as center waist
            Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
            Locate(RDart2, CfWaistPt, dWaistHeight, RDart2MidPt)
            ' The second dart top is derived toward CfWaistPt with +gdRAngle, like the first.
            LinePt(RDart2, RDart2MidPt, dWaistHeight, gdRAngle, RDart2MidPt)
            Select Case udtStyle.LWaist
                Case 3
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    LocateMid(RDart1, RDartMidPt, FMidPt)
                    LocateMid(RDart2, RDart2MidPt, FMid2Pt)
                Case 10
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Locate(RDart2, RDart2MidPt, 0.5, FMid2Pt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            RDartMidPt.X = RDart1.X
            RDartMidPt.Y = RDart1.Y + dWaistHeight
            RDart2MidPt.X = RDart2.X
            RDart2MidPt.Y = RDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + 0.5
            End Select
        End If

        'front: waistline
        DrawMarkings(CfWaistPt, RDart1)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        'front dart
        AddLineBP(RDart1, RDartMidPt)
        AddLineBP(CfTopPt, RDartMidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(CfMidPt, FMidPt)
        End Select

        'front:center
        AddLineBP(CfWaistPt, CfTopPt)

        ' Middle gore between RDart1 and RDart2.
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)

        'side front; princess dart
        DrawMarkings(RDart1, RDart2)
        AddLineBP(RDart1, RDartMidPt)
        AddLineBP(RDartMidPt, RDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(FMidPt, FMid2Pt)
        End Select
        AddLineBP(RDart2, RDart2MidPt)
        ' Side gore between RDart2 and the side seam.
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        'side front
        DrawMarkings(RDart2, FSideWaist)
        AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(SsTopPt, RDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(SsMidPt, FMid2Pt)
        End Select
        AddLineBP(RDart2, RDart2MidPt)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

    ''' <summary>
    ''' Ten-gored pants back. It takes the slanted branch when the drops differ or WildCut is set;
    ''' the middle gore goes on layer 114 with colLSSBack and the side gore on layer 113 with
    ''' colLSBack. The center back is always closed with a plain line.
    ''' </summary>
    Friend Sub DrawPantsTenGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d)

        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select


        'back CB Drop Hem not equal SS Drop Hem
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then

            'center Waist 
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            'side Waist
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            'Dart at same height as center waist
            Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
            Locate(LDart2, CbWaistPt, dWaistHeight, LDart2MidPt)
            ' The second back dart top uses -gdRAngle, like the first.
            LinePt(LDart2, LDart2MidPt, dWaistHeight, -gdRAngle, LDart2MidPt)

            Select Case udtStyle.LWaist
                Case 3
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    LocateMid(LDart1, LDartMidPt, BMidPt)
                    LocateMid(LDart2, LDart2MidPt, BMid2Pt)
                Case 10
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Locate(LDart2, LDart2MidPt, 0.5, BMid2Pt)
            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            LDartMidPt.X = LDart1.X
            LDartMidPt.Y = LDart1.Y + dWaistHeight
            LDart2MidPt.X = LDart2.X
            LDart2MidPt.Y = LDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + 0.5
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + 0.5
            End Select
        End If

        'back waist: waistline
        DrawMarkings(CbWaistPt, LDart1)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        'back dart
        AddLineBP(LDart1, LDartMidPt)
        AddLineBP(CbTopPt, LDartMidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(CbMidPt, BMidPt)
        End Select

        'back center
        AddLineBP(CbWaistPt, CbTopPt)

        ' Middle back gore between LDart1 and LDart2.
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        'back side waist; princes dart
        DrawMarkings(LDart1, LDart2)
        AddLineBP(LDart2, LDart2MidPt)
        AddLineBP(LDart2MidPt, LDartMidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(BMidPt, BMid2Pt)
        End Select
        AddLineBP(LDart1, LDartMidPt)

        ' Side back gore between LDart2 and the side seam, then the layer returns to 112.
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        'back side
        DrawMarkings(LDart2, BSideWaist)
        AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(SsTopPt, LDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(SsMidPt, BMid2Pt)
        End Select
        AddLineBP(LDart2, LDart2MidPt)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub

    ''' <summary>
    ''' Front casing drawn as its own piece on layer 109 with colLSFront, where the routine leaves
    ''' the layer on return. The waistline is a plain line rather than markings, no waist length is
    ''' stored, and the center front is always closed with a plain line.
    ''' </summary>
    Friend Sub DrawDetachedFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        ' Zeroing FExtension keeps CfMidPt and the closure 2 lines at the center front X.
        FExtension = 0

        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select


        'center Waist 

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 10
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
            End Select
        End If

        ' With level drops and LClosure 2, extension lines run from CfTopPt to X = FExtension and
        ' down to the waist level.
        If udtSetting.CfDrop = udtSetting.SsDrop Then
            Select Case udtStyle.LClosure
                Case 2

                    dpP0.X = FExtension
                    dpP0.Y = CfTopPt.Y
                    AddLineBP(CfTopPt, dpP0)
                    dpP0.X = FExtension
                    dpP0.Y = CfTopPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y
                    AddLineBP(dpP0, dpP1)
            End Select
        End If

        'front; waistline
        AddLineBP(CfWaistPt, FSideWaist)


        AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(CfTopPt, SsTopPt)

        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(CfMidPt, SsMidPt)
        End Select

        'front; center
        AddLineBP(CfWaistPt, CfTopPt)

    End Sub

    ''' <summary>
    ''' Back counterpart of the detached front casing, on layer 113 with colLSBack; it adds no
    ''' extension lines and closes the center back with a plain line.
    ''' </summary>
    Friend Sub DrawDetachedBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d)


        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select


        'back CB Drop Hem not equal SS Drop Hem
        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            'center Waist 
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            'side Waist
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                Case 10
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
            End Select
        Else
            ' Level drops put the back top corners straight above the waist points.
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
            End Select
        End If


        'back waist
        AddLineBP(CbWaistPt, BSideWaist)
        'back side
        AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(CbTopPt, SsTopPt)

        'back center
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawMarkings(CbMidPt, SsMidPt)
        End Select

        AddLineBP(CbWaistPt, CbTopPt)

    End Sub

    ''' <summary>
    ''' Front-only casing for a pocket piece, with the skirt-front geometry but no style or closure
    ''' branches. It overwrites gdFWaistLength. FExtension is not reset here, so CfMidPt.X is offset
    ''' by whatever value the last routine left in it.
    ''' </summary>
    Friend Sub DrawPocketCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d)
        'Only Front casing for pocket
        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select


        'CF
        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            'center Waist
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            'side Waist
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 10
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                ' In the level branch both codes place the mid points at half the casing height.
                Case 3, 10
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
            End Select
        End If

        'front; waistline
        DrawMarkings(CfWaistPt, FSideWaist)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        'SS
        AddLineBP(FSideWaist, SsTopPt)
        'CF
        AddLineBP(CfTopPt, SsTopPt)

        Select Case udtStyle.LWaist
            Case 3
                DrawMarkings(CfMidPt, SsMidPt)
            Case 10
                DrawMarkings(CfMidPt, SsMidPt)
                SsMidPt.X = FSideWaist.X
                SsMidPt.Y = FSideWaist.Y + 0.5
                CfMidPt.X = CfWaistPt.X
                CfMidPt.Y = CfWaistPt.Y + 0.5
                DrawMarkings(CfMidPt, SsMidPt)
        End Select

        'CF
        AddLineBP(CfWaistPt, CfTopPt)

    End Sub
	
	''' <summary>
	''' Draws the front of an empire-waist piece. It refreshes extensions and the module waist
	''' points from the dimension getters, using GetPantDimensions only for a type 10 Bodysuit. It
	''' then recomputes FSideWaist, places the center front waist and draws the center front edge by
	''' closure type. Finally it draws the waistline in two segments and passes the layer to
	''' SeparatePieces. Only the Y of MovePt is used.
	''' </summary>
	Friend Sub EmpireFront(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
        '****************************************************************************
        'This sub draws the front Empire waistline
        '****************************************************************************
        GetExtensions(FExtension, BExtension)

        Select Case giGarmentType

            Case 10

                Select Case udtStyle.StyleName
                    Case "Bodysuit"

                        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                        FMidHip, BMidHip, FSideHip, BSideHip, _
                        FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                        FWaist, BWaist, _
                        FGrain, BGrain, _
                        FHem, BHem, _
                        FCrotchExt, BCrotchExt, _
                        FDart, BDart, SDart)

                    Case Else

                        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                        FSideHip, BSideHip, _
                        FWaist, BWaist)

                End Select

            Case Else
                GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, _
                FWaist, BWaist)

        End Select


        ' FSideWaist from the getters is replaced by the value GetSkirtFrontSideWaist derives from
        ' the chest, waist and hip widths.
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetSkirtFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        gActiveCAD.SetLayer(-1, iLayer) 'th = layer number
        gActiveCAD.SetColor(-1, iColor)


        ' The center front waist sits at X 0 and Y RaiseWaist; waist style 2 adds CfWaistDepth and
        ' style 3 subtracts it, so RaiseWaist 4 with depth 1.5 gives 5.5 or 2.5.
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.RaiseWaist

        Select Case udtStyle.FWaistStyle
            Case 2 'Dropped
                CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth
            Case 3 'Raised
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth
        End Select

        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8, 13 'Pull-On Elastic, Inside Elastic, Drawstring, Half Elastic, Elastic Casing
                ' These closures get the center front from the origin to the waist, plus lines
                ' across to X = FExtension at the waist and down to Y 0.
                dpP0.X = 0
                dpP0.Y = 0
                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

            Case 3 'Concealed Invisible Zipper
                ' Closure 3 gets a plain center front line from the origin.
                dpP0.X = 0
                dpP0.Y = 0
                AddLineBP(dpP0, CfWaistPt)

            Case Else

                Select Case udtStyle.StyleName
                    Case "Bodysuit"
                        dpP0.X = 0
                        dpP0.Y = 0
                        AddLineBP(dpP0, CfWaistPt)
                    Case Else

                        ' LeotardLegStyle 5 gets a plain line; other styles get a DrawCF run that
                        ' reaches SeamAll past the waist.
                        If udtStyle.LeotardLegStyle = 5 Then
                            dpP0.X = 0
                            dpP0.Y = 0
                            AddLineBP(dpP0, CfWaistPt)

                        Else
                            dpP0.X = 0
                            dpP0.Y = 0
                            dpP1.X = CfWaistPt.X
                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            DrawCF(dpP0, dpP1)

                        End If
                End Select

        End Select

        'Waistline
        Locate(CfWaistPt, gdpEmpireFSideWaist, gdEmpireFWaistLength, dpP1)
        ' dpP1 is placed from CfWaistPt toward gdpEmpireFSideWaist at the distance
        ' gdEmpireFWaistLength; the waistline bends there to reach the recalculated FSideWaist.
        AddLineBP(CfWaistPt, dpP1)
        AddLineBP(dpP1, FSideWaist)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' The piece is handed over at X 0 and MovePt's Y.
        SeparatePieces(iLayer, dpP0)

    End Sub
	
	''' <summary>
	''' Back counterpart of EmpireFront. It sets the layer first, skips GetExtensions and recomputes
	''' BSideWaist through GetSkirtBackSideWaist. It places the center back waist at X =
	''' -(gdBodyWidth - gdCbIndent), so body width 20 and indent 1 give -19.
	''' </summary>
	Friend Sub EmpireBack(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
        '****************************************************************************
        'This sub draws the back empire waist
        '****************************************************************************

        gActiveCAD.SetLayer(-1, iLayer) 'th = layer number
        gActiveCAD.SetColor(-1, iColor)

        Select Case giGarmentType
            Case 10
                Select Case udtStyle.StyleName
                    Case "Bodysuit"
                        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                        FMidHip, BMidHip, FSideHip, BSideHip, _
                        FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                        FWaist, BWaist, _
                        FGrain, BGrain, _
                        FHem, BHem, _
                        FCrotchExt, BCrotchExt, _
                        FDart, BDart, SDart)

                    Case Else
                        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                        FSideHip, BSideHip, _
                        FWaist, BWaist)

                End Select
            Case Else
                GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, _
                FWaist, BWaist)

        End Select


            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetSkirtBackSideWaist(BChest, BWaist, BHip, BSideWaist)

            CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
            CbWaistPt.Y = udtSetting.RaiseWaist


            ' Back waist style 2 adds CbWaistDepth and style 3 subtracts it, as on the front.
            Select Case udtStyle.BWaistStyle
                Case 2 'Dropped
                    CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth


                Case 3 'Raised
                    CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth
            End Select

        Select Case udtStyle.UClosure
            Case 4

                ' Closure 4 gets a plain center back line from Y 0.
                dpP0.X = CbWaistPt.X
                dpP0.Y = 0
                AddLineBP(dpP0, CbWaistPt)

            Case Else
                ' A positive center back indent, LeotardLegStyle 5 or the Bodysuit style also gets
                ' a plain line from Y 0. Otherwise DrawCB runs from SeamAll below Y 0 to SeamAll
                ' past the waist.
                If gdCbIndent > 0 Then
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = 0
                    AddLineBP(dpP0, CbWaistPt)
                Else

                    If udtStyle.LeotardLegStyle = 5 Then
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = 0
                        AddLineBP(dpP0, CbWaistPt)
                    Else
                        If udtStyle.StyleName = "Bodysuit" Then
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = 0
                            AddLineBP(dpP0, CbWaistPt)
                        Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = -udtSetting.SeamAll
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(dpP0, dpP1)
                        End If

                    End If
                End If


        End Select


        'Waistline

        Locate(CbWaistPt, gdpEmpireBSideWaist, gdEmpireBWaistLength, dpP1)
        ' dpP1 is placed from CbWaistPt toward gdpEmpireBSideWaist at gdEmpireBWaistLength, and
        ' the waistline bends there to the recalculated BSideWaist.
        AddLineBP(CbWaistPt, dpP1)
        AddLineBP(dpP1, BSideWaist)
        dpP0.X = 0
        dpP0.Y = MovePt.Y
        SeparatePieces(iLayer, dpP0)

    End Sub
	
	''' <summary>
	''' Empire front for a piece split at two darts: the center gore runs up to dpEmpireFRDart on
	''' iLayer, and the side gore starts at dpEmpireFLDart on iSLayer. GetWaist is also called here,
	''' after the dimension getters, so its front and back waist widths are the ones used for
	''' FSideWaist.
	''' </summary>
	Friend Sub EmpirePrincessFront(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Integer, ByVal iSColor As System.Drawing.Color)


        gActiveCAD.SetLayer(-1, iLayer) 'th = layer number
        gActiveCAD.SetColor(-1, iColor)

        'Find Center Dart in front
        Dim dpEmpireFRDart, dpEmpireFLDart As modStructures.Point2d

        GetExtensions(FExtension, BExtension)
        Select Case giGarmentType

            Case 10
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FMidHip, BMidHip, FSideHip, BSideHip, _
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                FWaist, BWaist, _
                FGrain, BGrain, _
                FHem, BHem, _
                FCrotchExt, BCrotchExt, _
                FDart, BDart, SDart)
            Case Else
                GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, _
                FWaist, BWaist)

        End Select


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetSkirtFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        ' Dart points start at the global empire dart X values and at RaiseWaist.
        dpEmpireFRDart.X = gdpEmpireFRDart.X
        dpEmpireFRDart.Y = udtSetting.RaiseWaist
        dpEmpireFLDart.X = gdpEmpireFLDart.X
        dpEmpireFLDart.Y = udtSetting.RaiseWaist

        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.RaiseWaist

        Select Case udtStyle.FWaistStyle
            Case 2 'Dropped
                CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth
                ' A dropped waist moves the center front by the full CfWaistDepth and the darts by
                ' half. For example, RaiseWaist 4 and depth 2 give 6 for the center and 5 for the
                ' darts before FindInt adjusts them.
                dpEmpireFRDart.Y = dpEmpireFRDart.Y + udtSetting.CfWaistDepth / 2
                dpEmpireFLDart.Y = dpEmpireFLDart.Y + udtSetting.CfWaistDepth / 2

                dpP0.X = dpEmpireFRDart.X
                dpP0.Y = 0
                ' Each dart point is passed to FindInt with a point below it at Y 0 and the line
                ' from gdpEmpireFSideWaist to CfWaistPt, and FindInt writes the result back into
                ' the dart point.
                FindInt(dpP0, dpEmpireFRDart, gdpEmpireFSideWaist, CfWaistPt, dpEmpireFRDart)
                dpP0.X = dpEmpireFLDart.X
                FindInt(dpP0, dpEmpireFLDart, gdpEmpireFSideWaist, CfWaistPt, dpEmpireFLDart)

            Case 3 'Raised
                ' A raised waist applies the same rule with the depth subtracted.
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth
                dpEmpireFRDart.Y = dpEmpireFRDart.Y - udtSetting.CfWaistDepth / 2
                dpEmpireFLDart.Y = dpEmpireFLDart.Y - udtSetting.CfWaistDepth / 2

                dpP0.X = dpEmpireFRDart.X
                dpP0.Y = 0
                FindInt(dpP0, dpEmpireFRDart, gdpEmpireFSideWaist, CfWaistPt, dpEmpireFRDart)
                dpP0.X = dpEmpireFLDart.X
                FindInt(dpP0, dpEmpireFLDart, gdpEmpireFSideWaist, CfWaistPt, dpEmpireFLDart)

        End Select


        'CF End

        dpP0.X = 0
        dpP0.Y = 0

        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13 'Buttons and Grommets

                ' These closures get the center front, the extension line down at X = FExtension,
                ' and extension lines across at both the waist and Y 0.
                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 3
                AddLineBP(dpP0, CfWaistPt)


            Case Else
                Select Case udtStyle.StyleName
                    Case "Bodysuit"
                        AddLineBP(dpP0, CfWaistPt)

                    Case Else

                        dpP1.X = CfWaistPt.X
                        dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)

                End Select

        End Select

        'Bottom center to upper front

        AddLineBP(CfWaistPt, dpEmpireFRDart)
        ' The dart line from Y 0 up to the right dart point closes the center gore.
        dpP0.X = dpEmpireFRDart.X
        dpP0.Y = 0
        AddLineBP(dpP0, dpEmpireFRDart)

        gActiveCAD.SetLayer(-1, iSLayer) 'th = layer number
        gActiveCAD.SetColor(-1, iSColor)


        ' The side gore is bounded by the left dart line, the waist segment to gdpEmpireFSideWaist
        ' and the side waist segment.
        AddLineBP(dpEmpireFLDart, gdpEmpireFSideWaist)
        dpP0.X = dpEmpireFLDart.X
        dpP0.Y = 0
        AddLineBP(dpP0, dpEmpireFLDart)


        AddLineBP(FSideWaist, gdpEmpireFSideWaist)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        SeparatePieces(iLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' The side layer is separated only when LDarts is not 2; the back version always separates
        ' both layers.
        If udtStyle.LDarts <> 2 Then
            SeparatePieces(iSLayer, dpP0)
        End If

    End Sub
	
	''' <summary>
	''' Back counterpart of EmpirePrincessFront. The center back gore ends at dpEmpireBLDart on
	''' iLayer and the side gore starts at dpEmpireBRDart on iSLayer. BChest is not refreshed here,
	''' so GetSkirtBackSideWaist receives whatever value an earlier GetChest call left.
	''' </summary>
	Friend Sub EmpirePrincessBack(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Integer, ByVal iSColor As System.Drawing.Color)

		'****************************************************************************
		'This sub draws the back empire waist
		'****************************************************************************
		
        Dim dpEmpireBRDart, dpEmpireBLDart As modStructures.Point2d

        gActiveCAD.SetLayer(-1, iLayer) 'th = layer number
        gActiveCAD.SetColor(-1, iColor)

        Select Case giGarmentType

            Case 10
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FMidHip, BMidHip, FSideHip, BSideHip, _
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                FWaist, BWaist, _
                FGrain, BGrain, _
                FHem, BHem, _
                FCrotchExt, BCrotchExt, _
                FDart, BDart, SDart)

            Case Else
                GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, _
                FWaist, BWaist)

        End Select


        GetHip(FHip, BHip)

        GetSkirtBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        dpEmpireBRDart.X = gdpEmpireBRDart.X
        dpEmpireBRDart.Y = udtSetting.RaiseWaist
        dpEmpireBLDart.X = gdpEmpireBLDart.X
        dpEmpireBLDart.Y = udtSetting.RaiseWaist

        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = udtSetting.RaiseWaist

        Select Case udtStyle.BWaistStyle
            Case 2 'Dropped
                ' A dropped back waist moves the center back by CbWaistDepth and both darts by
                ' half of it, before FindInt adjusts them against the line from
                ' gdpEmpireBSideWaist to CbWaistPt.
                CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth
                dpEmpireBRDart.Y = dpEmpireBRDart.Y + udtSetting.CbWaistDepth / 2
                dpEmpireBLDart.Y = dpEmpireBLDart.Y + udtSetting.CbWaistDepth / 2

                dpP0.X = dpEmpireBRDart.X
                dpP0.Y = 0
                FindInt(dpP0, dpEmpireBRDart, gdpEmpireBSideWaist, CbWaistPt, dpEmpireBRDart)
                dpP0.X = dpEmpireBLDart.X
                FindInt(dpP0, dpEmpireBLDart, gdpEmpireBSideWaist, CbWaistPt, dpEmpireBLDart)

            Case 3 'Raised
                CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth
                dpEmpireBRDart.Y = dpEmpireBRDart.Y - udtSetting.CbWaistDepth / 2
                dpEmpireBLDart.Y = dpEmpireBLDart.Y - udtSetting.CbWaistDepth / 2

                dpP0.X = dpEmpireBRDart.X
                dpP0.Y = 0
                FindInt(dpP0, dpEmpireBRDart, gdpEmpireBSideWaist, CbWaistPt, dpEmpireBRDart)
                dpP0.X = dpEmpireBLDart.X
                FindInt(dpP0, dpEmpireBLDart, gdpEmpireBSideWaist, CbWaistPt, dpEmpireBLDart)
        End Select

        Select Case udtStyle.UClosure
            Case 4
                ' Closure 4 gets a plain line from SeamAll below Y 0 up to the waist.
                dpP0.X = CbWaistPt.X
                dpP0.Y = -udtSetting.SeamAll
                AddLineBP(dpP0, CbWaistPt)
            Case Else


                ' A positive indent or the Bodysuit style gets a plain line from Y 0; other styles
                ' get DrawCB from -SeamAll to SeamAll past the waist.
                If gdCbIndent > 0 Then
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = 0
                    AddLineBP(dpP0, CbWaistPt)
                Else

                    Select Case udtStyle.StyleName
                        Case "Bodysuit"
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = 0
                            AddLineBP(dpP0, CbWaistPt)
                        Case Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = -udtSetting.SeamAll
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(dpP0, dpP1)
                    End Select
                End If

        End Select

        'Bottom center to upper front

        AddLineBP(CbWaistPt, dpEmpireBLDart)
        ' The left dart line from Y 0 closes the center back gore.
        dpP0.X = dpEmpireBLDart.X
        dpP0.Y = 0
        AddLineBP(dpP0, dpEmpireBLDart)

        gActiveCAD.SetLayer(-1, iSLayer) 'th = layer number
        gActiveCAD.SetColor(-1, iSColor)


        ' Side back gore: the right dart line, the waist to gdpEmpireBSideWaist and the side waist
        ' segment.
        AddLineBP(dpEmpireBRDart, gdpEmpireBSideWaist)
        dpP0.X = dpEmpireBRDart.X
        dpP0.Y = 0
        AddLineBP(dpP0, dpEmpireBRDart)


        AddLineBP(BSideWaist, gdpEmpireBSideWaist)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        SeparatePieces(iLayer, dpP0)
        dpP0.X = 0
        dpP0.Y = MovePt.Y
        SeparatePieces(iSLayer, dpP0)


    End Sub

    ''' <summary>
    ''' Draws the three front gores of an empire ten-gored piece with no casing. The center gore is
    ''' on layer 108, the middle gore on 109 and the side gore on 110, split at RDartPt.X and
    ''' LDartPt.X and all level at RaiseWaist. The routine ends back on layer 108.
    ''' </summary>
    Friend Sub EmpireTenGoredFront(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)
        '****************************************************************************
        'This sub draws the front of Empire Waist Ten Gore without a casing pattern
        '****************************************************************************

        gActiveCAD.SetLayer(-1, 108) 'th = layer number
        gActiveCAD.SetColor(-1, colLFront)


        Dim dRaise, dBRaise, dRDartIn As Double


        GetExtensions(FExtension, BExtension)
        Select Case giGarmentType
            Case 10
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FMidHip, BMidHip, FSideHip, BSideHip, _
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                FWaist, BWaist, _
                FGrain, BGrain, _
                FHem, BHem, _
                FCrotchExt, BCrotchExt, _
                FDart, BDart, SDart)
            Case Else
                GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, _
                FWaist, BWaist)

        End Select


        ' FHip is taken as the absolute X of FSideHip; FChest is not refreshed here.
        FHip = Math.Abs(FSideHip.X)

        GetSkirtFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        dRaise = udtSetting.RaiseWaist
        ' The side gore's waist ends at X = -gdEmpireFWaistLength, and its side edge slants from
        ' there down to the recalculated FSideWaist.X at Y 0.
        dBRaise = -gdEmpireFWaistLength
        dRDartIn = FSideWaist.X

        'Bottom front to waist
        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dRaise

        Select Case udtStyle.UClosure
            ' These closures get the center front plus extension lines at X = FExtension, across
            ' at the waist and across at Y 0.
            Case 1, 2, 7, 13 'Buttons and Grommets

                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 3
                AddLineBP(dpP0, CfWaistPt)

            Case Else
                DrawCF(dpP0, CfWaistPt)

        End Select

        'Waistline
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        ' Center gore waist from the center front to the right dart, followed by its dart edge.
        AddLineBP(CfWaistPt, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 109) 'th = layer number
        gActiveCAD.SetColor(-1, colLSFront)


        dpP0.X = RDartPt.X
        dpP0.Y = dRaise
        dpP1.X = LDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        ' The same vertical at RDartPt.X is drawn again on layer 109 so the middle gore owns that
        ' edge too.
        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = dRaise
        dpP1.X = LDartPt.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 110) 'th = layer number
        gActiveCAD.SetColor(-1, colLSSFront)

        dpP0.X = LDartPt.X
        dpP0.Y = dRaise
        dpP1.X = dBRaise
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        ' Likewise the vertical at LDartPt.X is repeated on layer 110 for the side gore.
        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        dpP0.X = dBRaise
        dpP0.Y = dRaise
        dpP1.X = dRDartIn
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y

        ' All three layers are separated to the same point at X 0 and MovePt's Y.
        SeparatePieces(108, dpP0)
        SeparatePieces(109, dpP0)
        SeparatePieces(110, dpP0)

        gActiveCAD.SetLayer(-1, 108) 'th = layer number
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

    ''' <summary>
    ''' Back counterpart of EmpireTenGoredFront on layers 112, 113 and 114, split at LDartPt.X and
    ''' RDartPt.X. The center back runs from SeamAll below Y 0 to SeamAll past the waist, drawn
    ''' plain for closure 4 and with DrawCB otherwise.
    ''' </summary>
    Friend Sub EmpireTenGoredBack(ByVal MovePt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d)
        '****************************************************************************
        'This sub draws the back of Empire Waist Ten Gore without a casing pattern
        '****************************************************************************
		

        gActiveCAD.SetLayer(-1, 112) 'th = layer number
        gActiveCAD.SetColor(-1, colLBack)

        Dim dRaise, dBRaise, dLDartIn As Double

        Select Case giGarmentType

            Case 10
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FMidHip, BMidHip, FSideHip, BSideHip, _
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                FWaist, BWaist, _
                FGrain, BGrain, _
                FHem, BHem, _
                FCrotchExt, BCrotchExt, _
                FDart, BDart, SDart)

            Case Else
                GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, _
                FWaist, BWaist)

        End Select


        ' BHip is gdBodyWidth minus the absolute X of BSideHip; for example, body width 30 and
        ' BSideHip.X -20 give 10. BChest is not refreshed here.
        BHip = gdBodyWidth - Math.Abs(BSideHip.X)

        GetSkirtBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        dRaise = udtSetting.RaiseWaist
        ' The side gore's waist ends at X = -(gdBodyWidth - gdEmpireBWaistLength); body width 20
        ' and length 8 give -12.
        dBRaise = -(gdBodyWidth - gdEmpireBWaistLength)
        dLDartIn = BSideWaist.X

        'Bottom to CB
        dpP0.X = -gdBodyWidth
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = dRaise + udtSetting.SeamAll

        Select Case udtStyle.UClosure
            Case 4
                AddLineBP(dpP0, dpP1)
            Case Else
                DrawCB(dpP0, dpP1)
        End Select

        'Waistline
        dpP0.X = -gdBodyWidth
        dpP0.Y = dRaise
        dpP1.X = LDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)
        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 113) 'th = layer number
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = LDartPt.X
        dpP0.Y = dRaise
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)
        ' The left dart vertical is repeated on layer 113 so the middle gore owns that edge.
        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)
        dpP0.X = RDartPt.X
        dpP0.Y = dRaise
        dpP1.X = RDartPt.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 114) 'th = layer number
        gActiveCAD.SetColor(-1, colLSSBack)

        dpP0.X = RDartPt.X
        dpP0.Y = dRaise
        dpP1.X = dBRaise
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)
        ' The right dart vertical is repeated on layer 114 for the side gore, whose side edge
        ' slants from the waist end down to BSideWaist.X at Y 0.
        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)
        dpP0.X = dBRaise
        dpP0.Y = dRaise
        dpP1.X = dLDartIn
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        dpP0.X = 0
        dpP0.Y = MovePt.Y

        SeparatePieces(112, dpP0)
        SeparatePieces(113, dpP0)
        SeparatePieces(114, dpP0)


    End Sub
	
	''' <summary>
	''' Draws the front panel of an empire side-panel piece on layer 108: center front by closure
	''' type, a level waist at RaiseWaist out to RDartPt.X, and the vertical at that X down to Y 0.
	''' When called from the casing routines, RDartPt is the side waist point.
	''' </summary>
	Friend Sub EmpireSidePanelFront(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d)
        '****************************************************************************
        'This sub draws the front of Empire Waist Side Panel
        '****************************************************************************

        gActiveCAD.SetLayer(-1, 108) 'th = layer number
        gActiveCAD.SetColor(-1, colLFront)

        Dim dRaise As Double


        GetExtensions(FExtension, BExtension)

        Select Case giGarmentType

            Case 10
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FMidHip, BMidHip, FSideHip, BSideHip, _
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                FWaist, BWaist, _
                FGrain, BGrain, _
                FHem, BHem, _
                FCrotchExt, BCrotchExt, _
                FDart, BDart, SDart)

            Case Else

                GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, _
                FWaist, BWaist)

        End Select

        dRaise = udtSetting.RaiseWaist


        'Bottom front to waist
        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dRaise

        Select Case udtStyle.UClosure
            ' These closures get the center front plus extension lines at X = FExtension, across
            ' at the waist and across at Y 0.
            Case 1, 2, 7, 13 'Buttons and Grommets
                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 3 'Concealed
                AddLineBP(dpP0, CfWaistPt)

            Case Else

                ' Bodysuit gets a plain center front line, and other styles use DrawCF.
                Select Case udtStyle.StyleName
                    Case "Bodysuit"
                        AddLineBP(dpP0, CfWaistPt)
                    Case Else
                        DrawCF(dpP0, CfWaistPt)
                End Select
        End Select

        'Waistline
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        AddLineBP(CfWaistPt, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        'Bottom to right dart
        dpP0.X = 0
        dpP0.Y = MovePt.Y

        SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the back panel of an empire side-panel piece on layer 112: center back at X =
    ''' -gdBodyWidth, a level waist out to LDartPt.X, and the vertical there down to Y 0. Closure 4
    ''' draws plain lines, and other closures use DrawCB except for type 10.
    ''' </summary>
    Friend Sub EmpireSidePanelBack(ByVal MovePt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)
        '****************************************************************************
        'This sub draws the back of Empire Waist Side Panel
        '****************************************************************************

        gActiveCAD.SetLayer(-1, 112) 'th = layer number
        gActiveCAD.SetColor(-1, colLBack)

        Dim dRaise As Double

        dRaise = udtSetting.RaiseWaist

        Select Case udtStyle.UClosure
            Case 4
                ' Type 10 runs the center back from Y 0 to the waist only, with no seam allowance
                ' overrun.
                If giGarmentType = 10 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dRaise
                    AddLineBP(dpP0, dpP1)

                Else
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dRaise + udtSetting.SeamAll
                    AddLineBP(dpP0, dpP1)

                End If

            Case Else

                If giGarmentType = 10 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dRaise
                    AddLineBP(dpP0, dpP1)
                Else
                    ' For types other than 10 the CB runs from -SeamAll to SeamAll past the waist.
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dRaise + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If

        End Select

        ' Level waist at RaiseWaist from center back to the dart X.
        dpP0.X = -gdBodyWidth
        dpP0.Y = dRaise
        dpP1.X = LDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        'Bottom back to left dart

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y

        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the middle side panel on layer 113: a level waist at RaiseWaist between the two dart X
    ''' values and the two verticals down to Y 0.
    ''' </summary>
    Friend Sub EmpireSidePanel(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)
        '****************************************************************************
        'This sub draws the side panel
        '****************************************************************************

        gActiveCAD.SetLayer(-1, 113) 'th = layer number
        gActiveCAD.SetColor(-1, colLSBack)

        Dim dRaise As Double


        dRaise = udtSetting.RaiseWaist

        dpP0.X = LDartPt.X
        dpP0.Y = dRaise
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        'Bottom to right dart

        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dRaise

        AddLineBP(dpP0, dpP1)

        'Bottom to left dart
        dpP0.X = LDartPt.X
        dpP0.Y = dRaise
        dpP1.X = LDartPt.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y

        SeparatePieces(113, dpP0)

    End Sub
	
	''' <summary>
	''' Draws a full-width empire front on layer 108 from knit skirt dimensions. The center front
	''' runs from the origin to RaiseWaist, the waist spans ±gdEmpireFWaistLength, and each side
	''' slants down to ±FWaist at Y 0. For example, length 7, FWaist 8 and RaiseWaist 4 give a waist
	''' from (7, 4) to (-7, 4) and sides ending at (±8, 0).
	''' </summary>
	Friend Sub EmpireFrontBothSides(ByVal MovePt As modStructures.Point2d)
        '****************************************************************************
        'This sub draws the front Empire waistline
        '****************************************************************************
        Dim dRaise, dExtend, dRWaist As Double
        Dim dRSideHip As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 108) 'th = layer number
        gActiveCAD.SetColor(-1, colLFront)

        GetExtensions(FExtension, BExtension)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        dRaise = udtSetting.RaiseWaist
        dExtend = gdEmpireFWaistLength
        dRWaist = FWaist

        dRSideHip.X = -FSideWaist.X
        dRSideHip.Y = FSideWaist.Y

        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dRaise

        DrawCF(dpP0, CfWaistPt)

        dpP0.X = dExtend
        dpP0.Y = dRaise
        dpP1.X = -dExtend
        dpP1.Y = dRaise
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dExtend
        dpP0.Y = dRaise
        dpP1.X = -dRWaist
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dExtend
        dpP0.Y = dRaise
        dpP1.X = dRWaist
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Bottom to CF
        dpP0.X = 0
        dpP0.Y = MovePt.Y

        SeparatePieces(108, dpP0)


    End Sub
	
	''' <summary>
	''' Draws a ribbing band as a rectangle on layer 135, twice ElasticWidth tall. Its length is
	''' twice the sum of gdFWaistLength and 80% of gdBWaistLength, so the casing routines that set
	''' those lengths must run first. For example, front 7 and back 8 give (7 + 6.4) * 2 = 26.8,
	''' drawn from X -26.8 to 0.
	''' </summary>
	Friend Sub RibbingWaistband()
		'*******************************************************************************************
		'This sub draws the elastic waistband
		'*******************************************************************************************
		
		Dim dWaistband As Double
		
		gActiveCAD.SetLayer(-1, 135) 'Waistband
		gActiveCAD.SetColor(-1, colWaistband)
		'Left side panel
        dWaistband = (gdFWaistLength + gdBWaistLength * 0.8) * 2
		dpP0.X = -dWaistband
		dpP0.Y = 0
		dpP1.X = -dWaistband
		dpP1.Y = udtSetting.ElasticWidth * 2
        AddLineBP(dpP0, dpP1)
		'Right side panel
		dpP0.X = 0
		dpP0.Y = udtSetting.ElasticWidth * 2
		dpP1.X = 0
		dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
		'Bottom Edge
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -dWaistband
		dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
		'Top Edge
		dpP0.X = -dWaistband
		dpP0.Y = udtSetting.ElasticWidth * 2
		dpP1.X = 0
		dpP1.Y = udtSetting.ElasticWidth * 2
        AddLineBP(dpP0, dpP1)
		' Seam allowance is added only when SeamAll is positive, with False as the last flag.
		If udtSetting.SeamAll > 0 Then
			AddSeams(135, colWaistband, False)
		End If
		
		' The label goes 4 in from the left end and 1 below the top edge.
		dpP0.X = -(dWaistband - 4)
		dpP0.Y = udtSetting.ElasticWidth * 2 - 1
		gsPieceName = "Ribbing Waistband"
		DrawText(dpP0, 135)
		
		' Types 5 and 6 separate the band to X 0 above the side seam by twice WaistbandWidth; any
		' other type leaves dpP0 at the label point, and that point is what SeparatePieces
		' receives.
		Select Case giGarmentType
			Case 5, 6
				dpP0.X = 0
				dpP0.Y = gdSideseam + udtSetting.WaistbandWidth * 2
		End Select
		
		SeparatePieces(135, dpP0)
		
	End Sub
	
	''' <summary>
	''' Adds a side extension for a front button closure: a strip dSSExt = 2 wide beside the side
	''' seam from the casing top down to the hip level. It uses the current LWaist height (0 when no
	''' casing applies) and reads CfTopPt left by an earlier casing routine.
	''' </summary>
	Friend Sub FrontSideButtonClosure(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
		Dim dSSExt As Double
		Dim dSideWaist, dSideHem, dHipPt As modStructures.Point2d
		
		
		dSSExt = 2
		
		Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
			Case 10
				dWaistHeight = udtSetting.WaistbandWidth + 0.5
			Case Else
				dWaistHeight = 0
		End Select
		
		' The side top starts straight above the side waist and is recomputed below when the waist
		' slants or HemlineSweep is 2.
		SsTopPt.X = FSideWaist.X
		SsTopPt.Y = FSideWaist.Y + dWaistHeight
		
		
		If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
			' On a slanted waist or with sweep 2, the side top is rebuilt with Locate and LinePt.
			' The extension corners are then found by Locate with -dSSExt from the side top toward
			' CfTopPt and from the side waist toward CfWaistPt.
			Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt) 'Side Top
			LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
			Locate(SsTopPt, CfTopPt, -dSSExt, dSideWaist)
			Locate(FSideWaist, CfWaistPt, -dSSExt, dSideHem)
		Else
			' Level case: both extension corners are 2 units less in X than the side waist, one at
			' casing height and one at the waist.
			dSideWaist.X = FSideWaist.X - dSSExt
			dSideWaist.Y = FSideWaist.Y + dWaistHeight
			dSideHem.X = FSideWaist.X - dSSExt
			dSideHem.Y = FSideWaist.Y
		End If
		
		If udtStyle.HemlineSweep = 2 Then
			' With sweep 2 the hip corner is built from FSideHip toward FSideWaist with dSSExt and
			' +gdRAngle; otherwise it sits at the extension's X at hip height.
			Locate(FSideHip, FSideWaist, dSSExt, dHipPt)
            LinePt(FSideHip, dHipPt, dSSExt, gdRAngle, dHipPt)
		Else
			dHipPt.X = dSideHem.X
			dHipPt.Y = FSideHip.Y
		End If
		
		
		' Outline of the extension: its outer edge from waist to casing top, down to the hip
		' corner, across to the side hip, and across the top.
		AddLineBP(dSideHem, dSideWaist)
		AddLineBP(dHipPt, dSideHem)
		AddLineBP(FSideHip, dHipPt)
		AddLineBP(SsTopPt, dSideWaist)
		
		
	End Sub
	
	''' <summary>
	''' Back counterpart of FrontSideButtonClosure with a 4-unit extension, using -gdRAngle and
	''' reading CbTopPt left by an earlier casing routine. Instead of the waist-to-hem edges it
	''' draws two marking segments through the midpoints of the hip edge, the waist edge and the top
	''' edge.
	''' </summary>
	Friend Sub BackSideButtonClosure(ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d)
		Dim dSSExt As Double
		Dim dSideWaist, dSideHem, dHipPt As modStructures.Point2d
		
		
		dSSExt = 4
		
        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.ElasticWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case Else
                dWaistHeight = 0
		End Select
		
		SsTopPt.X = BSideWaist.X
		SsTopPt.Y = BSideWaist.Y + dWaistHeight
		
		
		If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
			Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt) 'Side Top
			LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Locate(SsTopPt, CbTopPt, -dSSExt, dSideWaist)
            Locate(BSideWaist, CbWaistPt, -dSSExt, dSideHem)
		Else
            ' Level case: the top corner is 4 units greater in X than the side waist, while the
            ' waist corner is still found by Locate toward CbWaistPt.
            dSideWaist.X = BSideWaist.X + dSSExt
            dSideWaist.Y = BSideWaist.Y + dWaistHeight
            Locate(BSideWaist, CbWaistPt, -dSSExt, dSideHem)
		End If
		
		
		
		If udtStyle.HemlineSweep = 2 Then
			Locate(BSideHip, BSideWaist, dSSExt, dHipPt)
            LinePt(BSideHip, dHipPt, dSSExt, -gdRAngle, dHipPt)
		Else
			dHipPt.X = dSideHem.X
			dHipPt.Y = BSideHip.Y
		End If
		
		
		AddLineBP(dHipPt, dSideWaist)
		AddLineBP(BSideHip, dHipPt)
		' P1, the midpoint between the side waist and its extension corner, is shared by both
		' marking segments.
		LocateMid(dHipPt, BSideHip, P0)
		LocateMid(BSideWaist, dSideHem, P1)
		LocateMid(SsTopPt, dSideWaist, P2)
        DrawMarkings(P0, P1)
        DrawMarkings(P2, P1)

        AddLineBP(SsTopPt, dSideWaist)

    End Sub
	
	''' <summary>
	''' Draws a front sideseam placket whose width is twice ButtonWidth plus 0.375 plus SeamAll; for
	''' example, ButtonWidth 0.5 and SeamAll 0.625 give 2. The outer edge runs from the waist to a
	''' hem corner, with markings down the middle. Briefs close the hem and stop; other styles add a
	''' closing hem line or hem-allowance lines depending on CfExtension and the hemline options.
	''' </summary>
	Friend Sub FrontSideseamPlacket(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d)
		'*******************************************************************************************
		'This sub draws the pantie sideseam placket
		'*******************************************************************************************
		
		Dim BackPnt As modStructures.Point2d
        Dim BackHemPnt As modStructures.Point2d
		Dim dExtension As Double
		
		dExtension = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
		
		
		' Type 6 decides the hem depth from PantsHemline, and every other type from
		' HemlineTreatment.
		Select Case giGarmentType
			Case 6
				If udtStyle.PantsHemline > 0 Then
					HemAllowance = udtSetting.SeamAll
				Else
					HemAllowance = udtSetting.HemWidth
				End If
			Case Else
				If udtStyle.HemlineTreatment > 0 Then
					HemAllowance = udtSetting.SeamAll
				Else
					HemAllowance = udtSetting.HemWidth
				End If
		End Select
		
		BackPnt.X = FSideWaist.X - dExtension
		BackPnt.Y = FSideWaist.Y
        ' The waist edge of the placket is drawn for LWaist 1 or 13, and again for garment type 2.
        Select Case udtStyle.LWaist
            Case 1, 13
                AddLineBP(BackPnt, FSideWaist)

        End Select

        If giGarmentType = 2 Then
            AddLineBP(BackPnt, FSideWaist)
        End If

        ' The hem corner is built from FSideHem toward FSideWaist with dExtension and +gdRAngle.
        Locate(FSideHem, FSideWaist, dExtension, BackHemPnt)
        LinePt(FSideHem, BackHemPnt, dExtension, gdRAngle, BackHemPnt)
        AddLineBP(BackPnt, BackHemPnt)
		
		
		' Markings
        dpP0.X = FSideWaist.X - dExtension / 2
        dpP0.Y = FSideWaist.Y
        LocateMid(FSideHem, BackHemPnt, dpP1)
        DrawMarkings(dpP0, dpP1)
		
		Select Case udtStyle.StyleName
			Case "Briefs"
				AddLineBP(FSideHem, BackHemPnt)
				Exit Sub
		End Select
		
		' A closing hem line is drawn when there is a center front extension, a hemline treatment,
		' or sweep 2.
		If udtSetting.CfExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then
			AddLineBP(FSideHem, BackHemPnt)
		End If
		
		' With no extension, sweep 1 and a positive SeamAll, three vertical lines drop by
		' HemAllowance: at the side hem, at the full placket width, and at half the width.
		If udtSetting.CfExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y - HemAllowance
            DrawHemline(FSideHem, dpP1)
            dpP0.X = FSideHem.X - dExtension
            dpP0.Y = FSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y - HemAllowance
			AddLineBP(dpP0, dpP1)
            dpP0.X = FSideHem.X - dExtension / 2
            dpP0.Y = FSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y - HemAllowance
            DrawHemline(dpP0, dpP1)

        End If

    End Sub
	
	''' <summary>
	''' Back counterpart of FrontSideseamPlacket, extending toward +X with a width of one
	''' ButtonWidth plus 0.375 plus SeamAll (1.5 for ButtonWidth 0.5 and SeamAll 0.625) and using
	''' -gdRAngle for the hem corner. Its hem lines depend on CbExtension.
	''' </summary>
	Friend Sub BackSideseamPlacket(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHem As modStructures.Point2d)
		'*******************************************************************************************
		'This sub draws the pantie sideseam placket
		'*******************************************************************************************
		Dim BackPnt As modStructures.Point2d
        Dim BackHemPnt As modStructures.Point2d
		Dim dExtension As Double
		
		dExtension = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
		
		Select Case giGarmentType
			Case 6
				If udtStyle.PantsHemline > 0 Then
					HemAllowance = udtSetting.SeamAll
				Else
					HemAllowance = udtSetting.HemWidth
				End If
			Case Else
				If udtStyle.HemlineTreatment > 0 Then
					HemAllowance = udtSetting.SeamAll
				Else
					HemAllowance = udtSetting.HemWidth
				End If
		End Select
		
		BackPnt.X = BSideWaist.X + dExtension
		BackPnt.Y = BSideWaist.Y
        Locate(BSideHem, BSideWaist, dExtension, BackHemPnt)
        LinePt(BSideHem, BackHemPnt, dExtension, -gdRAngle, BackHemPnt)
        ' The waist edge is drawn for LWaist 1 or 13, and again for garment type 2.
        Select Case udtStyle.LWaist
            Case 1, 13
                AddLineBP(BackPnt, BSideWaist)
        End Select

        If giGarmentType = 2 Then
            AddLineBP(BackPnt, BSideWaist)
        End If

        AddLineBP(BackPnt, BackHemPnt)
		
		
		'Markings
		
		dpP0.X = BSideWaist.X + dExtension / 2
		dpP0.Y = BSideWaist.Y
        LocateMid(BSideHem, BackHemPnt, dpP1)
        DrawMarkings(dpP0, dpP1)
		
		Select Case udtStyle.StyleName
			Case "Briefs"
				AddLineBP(BSideHem, BackHemPnt)
				Exit Sub
		End Select
		
		If udtSetting.CbExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then
			AddLineBP(BSideHem, BackHemPnt)
		End If
		
		' With no back extension, sweep 1 and a positive SeamAll, hem-allowance lines drop by
		' HemAllowance at the side hem, the full width and half the width.
		If udtSetting.CbExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then
            dpP1.X = BSideHem.X
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemline(BSideHem, dpP1)
            dpP0.X = BSideHem.X + dExtension
            dpP0.Y = BSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = BSideHem.Y - HemAllowance
			AddLineBP(dpP0, dpP1)
            dpP0.X = BSideHem.X + dExtension / 2
            dpP0.Y = BSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemline(dpP0, dpP1)
		End If
		
	End Sub
	
	''' <summary>
	''' Draws a triangular side gusset on layer 143 with its apex at the origin and a 6-unit base at
	''' HipDepth. It labels the piece, adds seams when SeamAll is positive, and separates it to a
	''' position chosen by garment type.
	''' </summary>
	Friend Sub DrawSideGusset()
		Dim dSGLength As Double
		
		gActiveCAD.SetLayer(-1, 143) 'gusset
		gActiveCAD.SetColor(-1, colStraps)
		
		dSGLength = 6
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -dSGLength / 2
		dpP1.Y = udtSetting.HipDepth
		dpP2.X = dSGLength / 2
		dpP2.Y = udtSetting.HipDepth
		' Each base corner is passed through Locate from the apex toward itself with the distance
		' HipDepth, which replaces the corner before the three edges are drawn.
		Locate(dpP0, dpP1, udtSetting.HipDepth, dpP1)
        Locate(dpP0, dpP2, udtSetting.HipDepth, dpP2)

        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP0, dpP2)
        AddLineBP(dpP1, dpP2)
		
		
		' The label sits 0.5 left of the apex axis and 1 below the base corner's Y.
		dpP0.X = -0.5
		dpP0.Y = dpP1.Y - 1
		gsPieceName = "Side Gusset"
        DrawText(dpP0, 143)
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(143, colStraps, True)

		End If
		
		' Type 8 separates relative to FinLength, 15 across for Puzzle and 10 otherwise; other
		' types use gdSideseam.
		Select Case giGarmentType
			Case 8
				If udtStyle.StyleName = "Puzzle" Then
					dpP0.X = 15
					dpP0.Y = udtSetting.FinLength - 5
				Else
					dpP0.X = 10
					dpP0.Y = udtSetting.FinLength - 5
				End If
			Case Else
				dpP0.X = 10
				dpP0.Y = gdSideseam - 5
		End Select
		SeparatePieces(143, dpP0)
		
	End Sub
	
	
	Friend Sub CutOnFlyFront(ByVal CfWaistPt As modStructures.Point2d, ByVal FMidHip As modStructures.Point2d)
		Dim dCenter As Double
		
		dCenter = 1.5
		
		gActiveCAD.SetLayer(-1, 108) 'front
		gActiveCAD.SetColor(-1, colLFront)
		dpP1.X = CfWaistPt.X + dCenter
		dpP1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, dpP1)
		dpP0.X = CfWaistPt.X + dCenter
		dpP0.Y = CfWaistPt.Y
		dpP1.X = FMidHip.X + dCenter
		dpP1.Y = FMidHip.Y + 1.5
        AddLineBP(dpP0, dpP1)
		dpP0.X = FMidHip.X + dCenter
		dpP0.Y = FMidHip.Y + 1.5
		dpP1.X = FMidHip.X + dCenter
		dpP1.Y = FMidHip.Y + 1
		dpP1.X = FMidHip.X + 0.25
		dpP1.Y = FMidHip.Y
        AddArcBP(dpP0, dpP1, FMidHip)
		
	End Sub
	
	''' <summary>
	''' Draws a tie waistband on layer 136, 2 units tall and WaistCir + 20 long, with a marking line
	''' across the middle height. There are circle markings a quarter WaistCir either side of the
	''' center on both long edges and a marking at the center. The piece is separated to a position
	''' chosen by style name.
	''' </summary>
	Friend Sub TieWaistband()
		'*******************************************************************************************
		'This sub draws the tie waistband
		'*******************************************************************************************
		
		Dim dY As Double
		Dim dWaistband As Double
		Dim dx0 As Integer
		
		
		dY = 1
		
		gActiveCAD.SetLayer(-1, 136) 'Waistband
		gActiveCAD.SetColor(-1, colBWaistband)
		
        dWaistband = udtMeas.WaistCir + 20

        ' dx0 is an Integer, and with Option Strict Off the halved length is rounded implicitly.
        ' For example, WaistCir 27 gives a length of 47 and a half of 23.5, stored as 24, so the
        ' circles sit at 30.75 and 17.25.
        dx0 = dWaistband / 2

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWaistband
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dx0
        dpP0.Y = 0
        dpP1.X = dx0
        dpP1.Y = dY * 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = dx0 + udtMeas.WaistCir / 4
        dpP0.Y = 0
        CircleMarking(dpP0)

        dpP0.X = dx0 - udtMeas.WaistCir / 4
        dpP0.Y = 0
        CircleMarking(dpP0)

        dpP0.X = dWaistband
        dpP0.Y = dY * 2
        dpP1.X = 0
        dpP1.Y = dY * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = dx0 + udtMeas.WaistCir / 4
        dpP0.Y = dY * 2
        CircleMarking(dpP0)

        dpP0.X = dx0 - udtMeas.WaistCir / 4
        dpP0.Y = dY * 2
        CircleMarking(dpP0)

        dpP0.X = dWaistband
        dpP0.Y = dY
        dpP1.X = 0
        dpP1.Y = dY
        DrawMarkings(dpP0, dpP1)


        dpP0.X = 0
        dpP0.Y = dY * 2
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWaistband
        dpP0.Y = 0
        dpP1.X = dpP0.X
        dpP1.Y = dY * 2
        AddLineBP(dpP0, dpP1)
		
		
		' Seam allowance is added only for a positive SeamAll.
		If udtSetting.SeamAll > 0 Then
			AddSeams(136, colBWaistband, False)
		End If
		dpP0.X = 4
		dpP0.Y = dY
		gsPieceName = "Waistband"
		DrawText(dpP0, 136)
		
		
		' Crinoline and Panier separate to the left by the band length and 10 up, and the two gown
		' styles shift left by the band length and down. Every other style moves the band 10 down.
		Select Case udtStyle.StyleName
			Case "Crinoline", "Panier"
				dpP0.X = -(udtMeas.WaistCir + 20)
				dpP0.Y = 10
			Case "17th Early Gown 2"
				dpP0.X = -dWaistband
				dpP0.Y = -7 - udtSetting.FinLength
			Case "17th Early Gown 1"
				dpP0.X = -dWaistband
                dpP0.Y = -15
			Case Else
				dpP0.X = 0
				dpP0.Y = -10
		End Select
		SeparatePieces(136, dpP0)
		
	End Sub
	
	''' <summary>
	''' Builds a level front waistband for a dirndl skirt with height WaistbandWidth + 0.5, ignoring
	''' drops, LWaist and closure. The locals declared here shadow the module top and mid points, so
	''' the shared corners used by the button closures are left unchanged. It still overwrites
	''' gdFWaistLength, FExtension and gdFHemlineExt.
	''' </summary>
	Friend Sub DrawDirndlSkirtFrontCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d)
		
		Dim dRaise As Double
        Dim SsTopPt As modStructures.Point2d
        Dim SsMidPt As modStructures.Point2d
        Dim CfTopPt As modStructures.Point2d
        Dim CfMidPt As modStructures.Point2d
		
		FExtension = 0
		gdFHemlineExt = 0
		
		
		' For example, WaistbandWidth 1.25 gives a band 1.75 high with its first across line at
		' 0.875.
		dRaise = udtSetting.WaistbandWidth + 0.5
		
		'CF
		SsTopPt.X = FSideWaist.X
		SsTopPt.Y = FSideWaist.Y + dRaise
		CfTopPt.X = CfWaistPt.X
		CfTopPt.Y = CfWaistPt.Y + dRaise
		
		SsMidPt.X = FSideWaist.X
		SsMidPt.Y = FSideWaist.Y + dRaise / 2
		CfMidPt.X = CfWaistPt.X + FExtension
		CfMidPt.Y = CfWaistPt.Y + dRaise / 2
		
		' Front Side Waistline
		DrawMarkings(CfWaistPt, FSideWaist)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
		
		'SS
		AddLineBP(FSideWaist, SsTopPt)
		'CF
		AddLineBP(CfTopPt, SsTopPt)
		DrawMarkings(CfMidPt, SsMidPt)
		
		
		' A second across line is drawn exactly 0.5 above the waist, and a circle marking is set
		' 0.5 in X short of center front and 0.25 above the waist.
		SsMidPt.X = FSideWaist.X
		SsMidPt.Y = FSideWaist.Y + 0.5
		CfMidPt.X = CfWaistPt.X
		CfMidPt.Y = CfWaistPt.Y + 0.5
		DrawMarkings(CfMidPt, SsMidPt)
		
		
		'Place Marking
		dpP0.X = CfMidPt.X - 0.5
		dpP0.Y = CfWaistPt.Y + 0.25
		CircleMarking(dpP0)
		
		' The center front is closed with a plain line from the waist to the band top.
		dpP1.X = CfTopPt.X
		dpP1.Y = CfTopPt.Y
		AddLineBP(CfWaistPt, dpP1)


    End Sub
End Module
