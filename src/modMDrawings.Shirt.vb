' Builds the front view of a shirt-family garment on the gsDrawFrontCAD canvas by choosing named
' drawing symbols from the fields of udtStyle and placing each one through PlaceDrawingSymbolBP at
' the shared point dpP0. GetMShirtDrawing runs as a fixed sequence: armhole or sleeveless body,
' the style-specific body and side seams, front darts, front yokes, neckline, sleeve and upper
' pocket. GetHemShapeDrawing, GetNecklineDrawing, GetSleeveDrawing and GetUpperPocketDrawing are
' called at fixed points in that sequence, and the routine ends by calling GetMShirtBackDrawing.
' Every placement first assigns the shared SymbolName variable and then passes it straight to
' PlaceDrawingSymbolBP.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports CADEngine.NET
Imports PLUSManaged

Partial Module modMDrawings
#Region "GetMShirtDrawing"
    ''' <summary>
    ''' Rebuilds the whole front drawing from udtStyle and udtStyleText on each call. It takes no
    ''' arguments and returns nothing. Every symbol placed here is passed the same point dpP0. A
    ''' style name that matches none of the cases in the body section still gets its body symbol,
    ''' neckline, sleeve and pocket, because those sections run independently of the style-name
    ''' Select.
    ''' </summary>
    Friend Sub GetMShirtDrawing()
        ' Constant True used as a Case label. In the Boolean Selects on udtStyle.Casing, "Case bG"
        ' therefore matches when Casing is True.
        Dim bG As Boolean = True
        ' Fixed at 1 for the whole call and never reassigned. Every Select on it below therefore
        ' takes its Case 1 path or no path. With a straight hem no length symbol is added, and
        ' with a flared hem only FlaredSideseam is added.
        Dim iPantLegFullness As Integer = 1
        With gsDrawFrontCAD
            ' The canvas stays hidden while the symbols are placed. It is made visible again only
            ' after DeSelectAll, once the front drawing is finished.
            gsDrawFrontCAD.Visible = False
            ' Clears any symbols left from a previous style before placing new ones, so parts of
            ' the earlier garment do not stay on top of the new one.
            .ClearDrawing()
            ' The sleeve style is checked before the armhole type. Sleeve styles 7, 31 and 38
            ' choose the body symbol themselves, and ArmholeType is consulted only for the other
            ' sleeve styles.
            Select Case udtStyle.SleeveStyle
                ' Both raglan sleeve codes reuse the "Classic" body symbol instead of a
                ' raglan-specific one.
                Case 7, 31 ' Raglan
                    SymbolName = "Classic"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Sleeve style 38 places "Sleeveless" whatever ArmholeType holds.
                Case 38 ' Sleeveless
                    SymbolName = "Sleeveless"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    ' ArmholeType values 1 to 5 each place one body symbol. Any other value places
                    ' no body symbol, and the routine carries on with the style-specific parts.
                    Select Case udtStyle.ArmholeType

                        Case 1 ' Classic or Tailored 
                            SymbolName = "Classic"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 ' Casual
                            SymbolName = "Casual"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 ' StraightArm or YokeSleeve
                            SymbolName = "StraightArm"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 ' Sleeveless
                            SymbolName = "Sleeveless"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Armhole type 5 shares the "StraightArm" symbol with type 3, so the two
                        ' look the same in this first step. They differ later: the dart and yoke
                        ' sections handle types 1 to 4 and place no armhole-specific symbol for 5.
                        Case 5 ' Lantern
                            SymbolName = "StraightArm"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select


            ' Chooses the body and side-seam symbols by exact match on the style name. Several
            ' styles repeat the same Casing and length blocks. A change to one of those blocks
            ' must be copied into every case that should behave the same.
            Select Case udtStyle.StyleName
                ' These four style codes share one block. HemlineSweep chooses between straight
                ' and flared side seams, and the hem is drawn afterwards.
                Case "T1101-M", "T1104-M", "T1107-M", "T1100-M"
                    ' HemlineSweep 1 gives straight side seams and 2 gives flared ones. Any other
                    ' value places no side-seam symbol, but GetHemShapeDrawing still runs.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            ' Casing is a Boolean, so the two labels False and bG (True) cover
                            ' every value. A fitted side also adds the casing symbol.
                            Select Case udtStyle.Casing
                                Case False
                                    SymbolName = "StraightSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' A fitted side is made of three symbols: upper side, lower side
                                ' and the casing. All three are placed together.
                                Case bG
                                    SymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' Adds extra length lines under a straight side seam. Example:
                            ' iPantLegFullness is 1, which matches neither 2 nor 3, so nothing is
                            ' added here.
                            Select Case iPantLegFullness
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            ' The flared branch does not look at Casing, so a flared hem never
                            ' gets the fitted-side or casing symbols. With iPantLegFullness at 1,
                            ' only "FlaredSideseam" is placed.
                            Select Case iPantLegFullness
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    ' The hem shape is placed after the side seams in every case that calls
                    ' GetHemShapeDrawing.
                    GetHemShapeDrawing()
                    If udtStyle.StyleName = "Sweatshirt" Then
                        SymbolName = "StraightRibbingShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                ' The dress-shirt code places its front first, then a yoke variant chosen by
                ' collar, then the same side-seam and hem logic as the group above.
                Case "T1105-M"
                    SymbolName = "DressShirtFront"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' CollarStyle 0 gives the plain yoke and 4 the mandarin yoke. Every other
                    ' collar value, including unexpected ones, falls to the collar yoke.
                    Select Case udtStyle.CollarStyle
                        Case 0
                            SymbolName = "DressShirtYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "DressShirtYokeMandarin"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "DressShirtYokeCollar"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            Select Case udtStyle.Casing
                                Case False
                                    SymbolName = "StraightSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case bG
                                    SymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case iPantLegFullness
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            Select Case iPantLegFullness
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    GetHemShapeDrawing()
                ' Casual Shirt ignores HemlineSweep. It always gets straight or fitted side seams
                ' according to Casing, never the flared ones.
                Case "Casual Shirt"
                    Select Case udtStyle.Casing
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case bG
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeDrawing()
                ' Oversized Shirt places exactly the same symbols as Casual Shirt. No symbol
                ' specific to it is placed in this section.
                Case "Oversized Shirt"
                    Select Case udtStyle.Casing
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case bG
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeDrawing()
                ' T1102-M follows the same side-seam and hem logic as the first group. It differs
                ' only at the neckline step further down, where it gets "BackScoop" in place of
                ' GetNecklineDrawing.
                Case "T1102-M"
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            Select Case udtStyle.Casing
                                Case False
                                    SymbolName = "StraightSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case bG
                                    SymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case iPantLegFullness
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            Select Case iPantLegFullness
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    GetHemShapeDrawing()
                ' Caftan is drawn from one body symbol plus the hem. No side-seam or casing
                ' symbols are placed for it.
                Case "Caftan"
                    SymbolName = "Caftan"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    GetHemShapeDrawing()
                ' T1103-M draws only a front chosen by closure type. It calls neither
                ' GetHemShapeDrawing nor the side-seam logic.
                Case "T1103-M"
                    Select Case udtStyle.UClosure
                        ' UClosure 1, 2, 3 and 7 each select their own front. Every other value,
                        ' including 0, falls back to the single front in Case Else.
                        Case 1
                            SymbolName = "ClassicVestSng"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "ClassicVestDbl"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "ClassicVestZip"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 7
                            SymbolName = "ClassicVestHid"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "ClassicVestSng"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' Bolero Vest gets one symbol and no hem drawing.
                Case "Bolero Vest"
                    SymbolName = "Bolero"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Dolman starts from the Kimono body, then overlays "Dolman" and always adds
                ' "FittedLowerSide", whatever Casing holds.
                Case "Dolman"
                    SymbolName = "Kimono"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "Dolman"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' "Not bG" evaluates to False, so that label matches an unset Casing and
                    ' places nothing. Only a True Casing adds the casing symbol.
                    Select Case udtStyle.Casing
                        Case Not bG
                        Case bG
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeDrawing()

                ' Kimono always gets "FittedLowerSide" and never "FittedUpperSide". Casing only
                ' decides whether "ShirtCasing" is added.
                Case "Kimono"
                    SymbolName = "Kimono"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' The empty first label handles Casing False. With Casing True, only
                    ' "ShirtCasing" is placed on top of the symbols already drawn.
                    Select Case udtStyle.Casing
                        Case Not bG
                        Case bG
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeDrawing()

                ' The raglan front places its own neckline symbol chosen by FNeckline, in addition
                ' to the generic neckline step later on.
                Case "Raglan"
                    ' FNeckline 1, 2, 3, 6, 11 and 16 each have a raglan neck symbol.
                    Select Case udtStyle.FNeckline
                        Case 1
                            SymbolName = "RaglanJewelNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "RaglanVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "RaglanScoopNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 16
                            SymbolName = "RaglanCurvedVeeNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 6
                            SymbolName = "RaglanSquareNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 11
                            SymbolName = "RaglanLapelNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Values 4 and 5 are matched but place nothing, so they behave the same as
                        ' any unlisted value.
                        Case 4
                        Case 5
                    End Select
                    ' After the neck, the raglan front uses the same straight or fitted side logic
                    ' as Casual Shirt, without a flared option.
                    Select Case udtStyle.Casing
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case bG
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeDrawing()

                ' The hoodie symbol is placed first. Side seams, length lines and hem follow as
                ' for Casual Shirt.
                Case "Hoodie"
                    SymbolName = "Hoodie"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.Casing
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case bG
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeDrawing()

                ' Wrap Shirt is a single symbol. It gets no side seams and no hem drawing.
                Case "Wrap Shirt"
                    SymbolName = "WrapTop"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Bike Shirt places the same symbol set as Casual Shirt.
                Case "Bike Shirt"
                    Select Case udtStyle.Casing
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case bG
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeDrawing()

                ' Panel Shirt adds its style line first, then the Casual Shirt side logic, then
                ' panel length lines.
                Case "Panel Shirt"
                    SymbolName = "PanelStyleLine"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.Casing
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case bG
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iPantLegFullness
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' Both HemlineSweep values add the same panel extension, chosen only by
                    ' iPantLegFullness. Example: with 1 neither "PanelKnee" nor "PanelLong" is
                    ' placed.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            Select Case iPantLegFullness
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            Select Case iPantLegFullness
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                    ' The hem is drawn after the panel symbols.
                    GetHemShapeDrawing()

            End Select
            '****************************Front Darts*******************
            Select Case udtStyle.StyleName
                ' Front darts are drawn only for these three style codes. Every other style,
                ' including T1101-M, T1104-M and T1102-M, skips this section entirely.
                Case "T1105-M", "T1107-M", "T1100-M"
                    ' FDarts 0 means waist darts. Values 1 to 4 pick a princess seam that starts
                    ' at the shoulder, armhole, neckline or centre, and each adds "PrincessShort".
                    ' Any other value places no dart.
                    Select Case udtStyle.FDarts
                        Case 0
                            ' One torso dart places the upper and lower symbols for dart 1. Two
                            ' darts add the matching pair for dart 2. Any other count, including
                            ' 0, places none.
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 1
                            SymbolName = "ShoulderPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' The armhole princess symbol depends on the armhole: types 1 to 3 share
                        ' one symbol and type 4 has a sleeveless variant. Type 5 matches neither,
                        ' so only "PrincessShort" is placed.
                        Case 2
                            Select Case udtStyle.ArmholeType
                                Case 1, 2, 3
                                    SymbolName = "ArmscyePrincess"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SleevelessArmscyePrincess"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "NecklinePrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "CenterPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' Lengthens the princess seam in the same way for both hem sweeps. With
                    ' iPantLegFullness at 1, neither "PrincessKnee" nor "PrincessLong" is placed.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            Select Case iPantLegFullness
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            Select Case iPantLegFullness
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
            '*****************************************************************
            '****************************Front Yokes*******************
            If udtStyle.FYoke Then
                ' Yokes are drawn only when FYoke is set. Armhole types 1 to 3 use the standard
                ' yoke symbols and type 4 uses the sleeveless variants. Type 5, or any other
                ' value, gets no yoke.
                Select Case udtStyle.ArmholeType

                    Case 1, 2, 3
                        ' YokeSeam 1 places a chest yoke, 2 a shoulder yoke and 3 a full yoke. An
                        ' unlisted seam or style value silently places nothing.
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Select Case udtStyle.YokeStyle
                                    Case 1
                                        SymbolName = "ChestStraightYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "ChestCurvedYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "ChestVeeYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' Shoulder yokes exist only in the curved and vee shapes, so YokeStyle
                            ' 1 or 4 with seam 2 places no yoke.
                            Case 2
                                Select Case udtStyle.YokeStyle
                                    Case 2
                                        SymbolName = "ShldCurvedYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "ShldVeeYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' Only the full-yoke seam offers the western shape (YokeStyle 4).
                            Case 3
                                Select Case udtStyle.YokeStyle
                                    Case 1
                                        SymbolName = "StraightYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CurvedYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "VeeYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "WesternYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' The sleeveless branch mirrors the one above. The chest yokes reuse the
                    ' standard symbols, while the shoulder and full yokes use the "Sleeveless"
                    ' variants.
                    Case 4

                        Select Case udtStyle.YokeSeam
                            Case 1
                                Select Case udtStyle.YokeStyle
                                    Case 1
                                        SymbolName = "ChestStraightYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "ChestCurvedYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "ChestVeeYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' As in the sleeved branch, only curved and vee shoulder yokes are
                            ' available.
                            Case 2
                                Select Case udtStyle.YokeStyle
                                    Case 2
                                        SymbolName = "SleevelessShldCurvedYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SleevelessShldVeeYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3
                                Select Case udtStyle.YokeStyle
                                    Case 1
                                        SymbolName = "SleevelessStraightYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "SleevelessCurvedYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SleevelessVeeYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "SleevelessWesternYoke"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select


                End Select
            End If
            ' T1102-M gets the fixed "BackScoop" neckline. Every other style, including names not
            ' handled above, goes through GetNecklineDrawing.
            Select Case udtStyle.StyleName
                Case "T1102-M"
                    SymbolName = "BackScoop"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    GetNecklineDrawing()
            End Select
            '****************************************************************
            'DrawSleeve
            '****************************************************************
            If udtStyle.SleeveStyle > 0 Then
                Call GetSleeveDrawing()
            End If
            '*******************************************************************
            'DrawPockets*******************************************************
            If udtStyleText.UPocket <> "No Pocket" Then
                Call GetUpperPocketDrawing()
            End If
            ' Deselects everything placed above so that the finished drawing is shown without a
            ' selection. The returned flag is stored in bReturnVal and not checked here.
            bReturnVal = .DeSelectAll()
        End With
        ' Shown only after all symbols are placed and deselected, which matches the hiding at the
        ' start.
        gsDrawFrontCAD.Visible = True
        ' Zooms to fit after the canvas is visible again, so the view covers every symbol placed
        ' in this call.
        gsDrawFrontCAD.ZoomAllTool()
        ' The back view is built last, after the front has been finished, shown and zoomed.
        GetMShirtBackDrawing()
    End Sub
#End Region
End Module
