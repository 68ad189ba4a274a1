' Builds the back-view sketch of a garment on the gsDrawBackCAD canvas. It reads the style choices
' in udtStyle, udtStyleText and udtSetting, turns them into a sequence of symbol names, and hands
' each name with dpP0 to PlaceBackDrawingSymbolBP. Four Friend routines, for shirts, jackets,
' jumpsuits and pants, each follow the same steps: hide the canvas, clear it, add body, dart,
' pleat and yoke symbols, then call private helpers for hem, neckline, sleeve, pocket and pant
' hemline pieces, and finally deselect everything, show the canvas and zoom to fit. The helpers
' and GetMJumpsuitPantsBackDrawing never hide or clear the canvas, so they only add to a sketch
' that a caller has already started. Lengths are reduced to small classes: 1 to 3 for bodies, 1 to
' 5 for pants and 1 to 4 for sleeves. Those classes pick between symbol variants, and a value with
' no matching Case simply adds nothing.
Option Explicit On

Imports CADEngine.NET

Module modMDrawingsBack
    ''' <summary>
    ''' Receives the DeSelectAll result in the jacket, jumpsuit and pants routines.
    ''' GetMShirtBackDrawing declares a local of the same name, so its result never reaches this
    ''' field. Nothing in this module reads the value back after it is stored.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Shared scratch holder for the name about to be passed to PlaceBackDrawingSymbolBP. Several
    ''' routines declare their own local SymbolName and shadow this field, so names they set stay
    ''' local: the pants routine, the two neckline helpers, the jumpsuit neckline, the pocket, hem
    ''' shape and pants hemline helpers. Every other routine writes this field, so after one of them
    ''' returns it holds the last name that routine used.
    ''' </summary>
    Dim SymbolName As String

    ''' <summary>
    ''' Point passed with every symbol name in this module. Nothing here ever assigns it. The
    ''' routines that declare a local dpP0 leave theirs unassigned as well, so each call passes a
    ''' Point2d in its default state.
    ''' </summary>
    Dim dpP0 As Point2d
    ''' <summary>
    ''' Length class used only by GetMShirtBackDrawing: 1 short, 2 knee, 3 long, going by the Case
    ''' comments. That routine sets it before any Select reads it, and no other routine touches it.
    ''' </summary>
    Dim iLength As Integer

    'T-Shirt
    Friend Sub GetMShirtBackDrawing()
        ' Builds the shirt back in fixed stages: armhole, body and hem, darts, princess
        ' extensions, CB box pleat, yoke, neckline, then sleeve. This local shadows the
        ' module-level bReturnVal, so the DeSelectAll result at the end is kept here and dropped
        ' when the routine returns.
        Dim bReturnVal As Boolean
        ' The canvas stays hidden from here until every symbol has been passed on. It is made
        ' visible again only after DeSelectAll, just before the final ZoomAllTool.
        gsDrawBackCAD.Visible = False

        'Get Drawing Length
        iLength = 1
        ' Called once per sketch, after the canvas is hidden and before any symbol name is passed
        ' on. The helpers called later never call it, so they add to whatever this routine has
        ' already built.
        gsDrawBackCAD.ClearDrawing()

        '-----Sleeve Styles-----
        Select Case udtStyle.SleeveStyle
            ' Sleeve styles 7 and 31, and 38, decide the armhole outright and override
            ' ArmholeType: 7 or 31 gives Classic, and 38 gives Sleeveless. Any other sleeve style
            ' falls through to ArmholeType below.
            Case 7, 31 'Cap Sleeve
                SymbolName = "Classic"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 38 'Sleeveless
                SymbolName = "Sleeveless"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                ' For ArmholeType, values 3 and 5 share the StraightArm symbol, and 1 and 4 match
                ' the Classic and Sleeveless symbols above. A value outside 1 to 5, including 0,
                ' adds no armhole symbol at all. Later sleeve, yoke and princess steps still read
                ' ArmholeType on their own.
                Select Case udtStyle.ArmholeType 'Armscye
                    Case 1
                        SymbolName = "Classic"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "Casual"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "StraightArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "Sleeveless"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = "StraightArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        '-----Body-----
        Select Case udtStyle.StyleName
                '---------- Shirt- Front Vertical Closure-----------------
            Case "T1101-M", "T1104-M", "T1107-M", "T1100-M" 'Basic Shirt
                'Hemline Sweep
                Select Case udtStyle.HemlineSweep
                    ' The body symbols depend on HemlineSweep: 1 is straight and 2 is flared. Any
                    ' other value skips both the sideseam and the length extensions for these
                    ' styles, but GetHemShapeBackDrawing is still called after this Select.
                    Case 1 ' Straight Hemline
                        ' Casing is a Boolean, so the two Cases cover every value. Without casing
                        ' only StraightSideseam is placed. With casing that single piece is
                        ' replaced by three: FittedUpperSide, FittedLowerSide and ShirtCasing.
                        Select Case udtStyle.Casing
                            Case False ' No Casing
                                SymbolName = "StraightSideseam"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case True ' Casing
                                SymbolName = "FittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtCasing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' Straight bodies get extension pieces only for the longer classes: 2 adds
                        ' StraightKnee, and 3 adds StraightKnee then StraightLong, so a long body
                        ' carries both. iLength was fixed at 1 just before ClearDrawing, so
                        ' neither Case matches in this routine and the straight body ends at the
                        ' sideseam symbols.
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The flared branch places no casing pieces even when Casing is set. Unlike
                    ' the straight branch, it has a symbol for the short class. With iLength at 1
                    ' only FlaredSideseam is added, while 3 would add FlaredKnee and then
                    ' FlaredLong.
                    Case 2 ' Flared Hemline
                        Select Case iLength
                            Case 1
                                SymbolName = "FlaredSideseam"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                'Hem
                GetHemShapeBackDrawing()

                If udtStyle.StyleName = "Sweatshirt" Then
                    SymbolName = "StraightRibbingShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' The dress shirt starts with its back yoke symbol and then repeats the basic shirts'
            ' sideseam, extension and hem steps. It is also one of the three fitted bodices in the
            ' dart step, and the CB box pleat block after the darts places its own pleat symbol
            ' for this style when CbBoxPleat is set.
            Case "T1105-M" 'Dress Shirt
                SymbolName = "DressShirtBackYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' DressShirtCbPleat is passed on before any sideseam symbol, and only when
                ' CbBoxPleat is set. The same flag is read again in the pleat block further down.
                If udtStyle.CbBoxPleat Then
                    SymbolName = "DressShirtCbPleat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                'Hemline Sweep
                Select Case udtStyle.HemlineSweep
                    Case 1 ' Straight Hemline
                        Select Case udtStyle.Casing
                            Case False ' No Casing
                                SymbolName = "StraightSideseam"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case True ' Casing
                                SymbolName = "FittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtCasing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' The length rule is the same as for the basic shirts: extension pieces
                        ' only for classes 2 and 3. Since iLength is 1 in this routine, a straight
                        ' dress shirt ends at its sideseam pieces.
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Flared dress shirts, like the basic ones, get no casing pieces, and at
                    ' iLength 1 they get FlaredSideseam alone.
                    Case 2 ' Flared Hemline
                        Select Case iLength
                            Case 1
                                SymbolName = "FlaredSideseam"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                'Hem
                GetHemShapeBackDrawing()

            ' The golf shirt uses the same sideseam, length and hem steps as the basic shirts,
            ' with no yoke or pleat symbol in this step. Its neckline is handled apart as well: it
            ' gets BackScoop near the end of the routine instead of going through
            ' GetNecklineBackDrawing.
            Case "T1102-M" 'Golf Shirt
                'Hemline Sweep
                Select Case udtStyle.HemlineSweep
                    Case 1 ' Straight Hemline
                        Select Case udtStyle.Casing
                            Case False ' No Casing
                                SymbolName = "StraightSideseam"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case True ' Casing
                                SymbolName = "FittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtCasing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2 ' Flared Hemline
                        Select Case iLength
                            Case 1
                                SymbolName = "FlaredSideseam"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                'Hem
                GetHemShapeBackDrawing()

            ' The vest body is one ClassicVestZip symbol, with no sideseam, length or hem symbol
            ' chosen for it. T1103-M is not in the fitted-bodice list below, so the dart step adds
            ' nothing for it either.
            Case "T1103-M" 'Classic Vest
                SymbolName = "ClassicVestZip"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        '-----------Darts-------------
        Select Case udtStyle.StyleName
            ' Darts are drawn only for the fitted bodices T1105-M, T1107-M and T1100-M; the other
            ' shirt styles get none, whatever BDarts holds. BDarts picks the dart family. For
            ' families 0, 1, 2, 3, 4 and 9, NumBTorsoDarts adds torso darts: 1 places
            ' UpperWaistDart1 and WaistDart1, 2 places those plus UpperWaistDart2 and WaistDart2,
            ' and any other count adds none.
            Case "T1105-M", "T1107-M", "T1100-M" ' Fitted Bodices
                'Select the Back Dart Style
                Select Case udtStyle.BDarts
                    ' Choosing no extra dart family does not switch off the torso darts. For
                    ' example, BDarts 0 with NumBTorsoDarts 2 still passes four dart symbols.
                    Case 0 'No Darts
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Each count lists its full set of symbols rather than adding to the
                            ' Case before it. So a count of 2 passes the first pair again,
                            ' followed by the second pair.
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 1 'Shoulder Darts
                        ' Shoulder darts are left out when CollarStyle is 19 or 20, the values
                        ' that GetNecklineBackDrawing maps to the BSailor back shape. The torso
                        ' darts below are added either way.
                        If udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 Then
                            SymbolName = "BShoulderDarts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Neckline darts add BNeckDarts ahead of the torso darts. The count rule is
                    ' unchanged.
                    Case 2 'Neckline Darts
                        SymbolName = "BNeckDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Armscye darts add BArmscyeDarts, and the torso darts follow the same
                    ' NumBTorsoDarts rule as the other families.
                    Case 3 'Armscye Darts
                        SymbolName = "BArmscyeDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' BDarts 4 also matters outside this block: GetNecklineBackDrawing calls
                    ' GetNecklineExtensionBackDrawing when BDarts is 4. A centre-back dart choice
                    ' therefore brings in the open neckline and extension symbols as well as
                    ' BCenterDarts.
                    Case 4 'Center Back Darts
                        SymbolName = "BCenterDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Free form darts have no family symbol of their own, so only the torso darts
                    ' chosen by NumBTorsoDarts appear.
                    Case 9 'Free Form Darts
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The two princess families ignore NumBTorsoDarts. BDarts 5 draws a shoulder
                    ' princess line and 6 an armhole line, and both add PrincessShort. Any longer
                    ' princess pieces come from the HemlineSweep block after this Select.
                    Case 5 'Princess
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6 'Princess
                        ' ArmholeType 4 selects the sleeveless princess line. Every other value,
                        ' including 5 and 0, gets ArmscyePrincess.
                        Select Case udtStyle.ArmholeType
                            Case 4
                                SymbolName = "SleevelessArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' This block sits outside the style and dart Selects, so it is evaluated for every shirt
        ' style and every BDarts value. It adds PrincessKnee for iLength 2 and PrincessLong for 3
        ' under either sweep. A HemlineSweep other than 1 or 2 adds nothing, and iLength is 1 in
        ' this routine.
        Select Case udtStyle.HemlineSweep
            Case 1 'Straight
                Select Case iLength
                    Case 2
                        SymbolName = "PrincessKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PrincessLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 2 'Flared
                Select Case iLength
                    Case 2
                        SymbolName = "PrincessKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PrincessLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
        '-------- CB Box Pleat -----------------
        If udtStyle.CbBoxPleat Then
            ' For T1105-M the pleat is DressShirtCBPleat, plus ShirtTailPleatExtension when
            ' HemShape is 2. Every other shirt style picks the pleat by iLength. Case Else catches
            ' 1 and any unlisted value, so BoxPleatShort is what this routine produces for them.
            Select Case udtStyle.StyleName
                Case "T1105-M"
                    SymbolName = "DressShirtCBPleat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' HemShape 2 is the shirt-tail value that GetHemShapeBackDrawing also reads.
                    ' Only then does the dress shirt pleat get its tail extension.
                    Select Case udtStyle.HemShape
                        Case 2 ' Extension Shirt Tail
                            SymbolName = "ShirtTailPleatExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Else
                    Select Case iLength
                        Case 2 ' Knee
                            SymbolName = "BoxPleatKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 ' Long
                            SymbolName = "BoxPleatLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "BoxPleatShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If
        ' ------------ Yoke -----------------
        If udtStyle.BYoke Then
            'Armscye
            Select Case udtStyle.ArmholeType
                ' Yoke symbols need BYoke set and then depend on ArmholeType, YokeSeam and
                ' YokeStyle together. ArmholeType 1 to 3 uses the plain names, and 4 uses
                ' Sleeveless-prefixed names for the shoulder and main-body seams. ArmholeType 5, 0
                ' or any other value adds no yoke even with BYoke set.
                Case 1, 2, 3
                    Select Case udtStyle.YokeSeam
                        ' Chest yokes use the same three names for every armhole, so the chest
                        ' branch under ArmholeType 4 below is identical. YokeStyle 4 has no chest
                        ' symbol.
                        Case 1 'Chest
                            Select Case udtStyle.YokeStyle
                                Case 1  'Straight
                                    SymbolName = "ChestStraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'Curved
                                    SymbolName = "ChestCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Vee
                                    SymbolName = "ChestVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' A shoulder yoke has no straight form: YokeStyle 1 or 4 on YokeSeam 2
                        ' adds nothing.
                        Case 2 'Shoulder
                            Select Case udtStyle.YokeStyle
                                Case 2 'Curved
                                    SymbolName = "ShldCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Vee
                                    SymbolName = "ShldVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' Only the main-body seam, YokeSeam 3, offers the Western yoke, YokeStyle
                        ' 4.
                        Case 3 'Main Body
                            Select Case udtStyle.YokeStyle
                                Case 1 'Straight
                                    SymbolName = "StraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'Curved
                                    SymbolName = "CurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Vee
                                    SymbolName = "VeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Western
                                    SymbolName = "WesternYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                ' This branch mirrors the one above with Sleeveless-prefixed names for the
                ' shoulder and main-body seams. For example, YokeSeam 3 with YokeStyle 2 gives
                ' SleevelessCurvedYoke instead of CurvedYoke.
                Case 4
                    Select Case udtStyle.YokeSeam
                        Case 1 'Chest
                            Select Case udtStyle.YokeStyle
                                Case 1  'Straight
                                    SymbolName = "ChestStraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'Curved
                                    SymbolName = "ChestCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Vee
                                    SymbolName = "ChestVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 'Shoulder
                            Select Case udtStyle.YokeStyle
                                Case 2 'Curved
                                    SymbolName = "SleevelessShldCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Vee
                                    SymbolName = "SleevelessShldVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3 'Main Body
                            Select Case udtStyle.YokeStyle
                                Case 1 'Straight
                                    SymbolName = "SleevelessStraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'Curved
                                    SymbolName = "SleevelessCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Vee
                                    SymbolName = "SleevelessVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Western
                                    SymbolName = "SleevelessWesternYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

            End Select
        End If
        'Neckline Shape
        Select Case udtStyle.StyleName
            ' The golf shirt takes BackScoop directly and skips GetNecklineBackDrawing. Its collar
            ' settings, BDarts 4, BKickPleat and CbBackStyle are therefore never checked for a
            ' neckline extension.
            Case "T1102-M" 'Golf Shirt
                'Neckline Shape
                SymbolName = "BackScoop"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                ' All other shirt styles go through GetNecklineBackDrawing. That routine may also
                ' call GetNecklineExtensionBackDrawing, which computes its own length class rather
                ' than using iLength.
                GetNecklineBackDrawing()
        End Select
        'Sleeve
        If udtStyle.SleeveStyle > 0 Then
            ' Sleeves are drawn only when SleeveStyle is positive. For 0 or a negative value, the
            ' armhole symbols chosen at the top are the only sleeve-related pieces.
            GetSleeveBackDrawing()
        End If
        ' DeSelectAll runs while the canvas is still hidden; the canvas is then shown and zoomed
        ' once. The jacket, jumpsuit and pants routines zoom both before and after making the
        ' canvas visible.
        bReturnVal = gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    'Jackets 
    Friend Sub GetMJacketBackDrawing()
        ' Builds the jacket back: armhole, body by style, kick pleat, darts for J1101-M only, CB
        ' box pleat, then neckline and sleeve. iBSLength is the length class for every jacket
        ' piece (3 long, 2 knee, 1 short). Unlike the shirt's fixed iLength, it follows
        ' udtSetting, so every length branch below can be reached.
        Dim iBSLength As Integer
        gsDrawBackCAD.Visible = False

        ' Create symbol based on design <--- Start of Design Guide -----
        'Back Sideseam Length
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' The threshold gdSideseam - (gdSideseam - KneeDepth) / 2 is the midpoint between
            ' KneeDepth and gdSideseam. With gdSideseam 40 and KneeDepth 24 it is 32: FinLength 35
            ' gives 3, 28 or exactly 32 gives 2, exactly 24 still gives 2, and 20 gives 1.
            ' GetHemShapeBackDrawing and GetNecklineExtensionBackDrawing repeat this test, so
            ' changing it here alone lets the hem and extension disagree with the body.
            iBSLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' If KneeDepth is greater than gdSideseam, the knee band is empty. With gdSideseam 20
            ' and KneeDepth 30 the threshold is 25, so FinLength 27 gives 3 while 24 fails both
            ' tests and gives 1.
            iBSLength = 2
        Else
            iBSLength = 1
        End If

        'Sleeve Style - Pick Armscye for Body
        With gsDrawBackCAD
            ' Clearing happens inside the With block after the canvas is hidden and the length
            ' class is fixed, and before the first symbol is passed on.
            .ClearDrawing()
            ' Sleeve style 31 or 7 forces the J1101-M armhole symbol, which takes the place of the
            ' shirt routine's Classic. Otherwise ArmholeType picks the symbol as in the shirt
            ' routine, with 1 also giving J1101-M. There is no override for sleeve style 38 here,
            ' so a sleeveless jacket relies on ArmholeType 4.
            If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                SymbolName = "J1101-M"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Else
                Select Case udtStyle.ArmholeType 'Armscye
                    Case 1
                        SymbolName = "J1101-M"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "Casual"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "StraightArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "Sleeveless"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = "StraightArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If


            '-----Body-----
            Select Case udtStyle.StyleName
                ' J1101-M and Box share one body path. With a straight sweep and no casing it adds
                ' UnderarmPanel after StraightSideseam, which the matching shirt path does not.
                Case "J1101-M", "Box"
                    'Hemline Sweep
                    Select Case udtStyle.HemlineSweep
                        Case 1 ' Straight Hemline
                            Select Case udtStyle.Casing
                                Case False ' No Casing
                                    SymbolName = "StraightSideseam"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UnderarmPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case True ' Casing
                                    SymbolName = "FittedUpperSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' With iBSLength 3 both StraightKnee and StraightLong are added, so a
                            ' long straight jacket carries the knee piece too. With 1, nothing
                            ' extends the sideseam.
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 ' Flared Hemline
                            ' Flared bodies use only the length pieces. For example, FinLength 28
                            ' against the 32 threshold gives iBSLength 2 and FlaredKnee alone. No
                            ' casing symbols are added under a flared sweep even when Casing is
                            ' set.
                            Select Case iBSLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                    'Hem
                    GetHemShapeBackDrawing()

                ' The blazer always uses the straight sideseam and its extensions, whatever
                ' HemlineSweep and Casing hold, and adds PanelStyleLine. Both sweeps pick the same
                ' PanelKnee or PanelLong, so HemlineSweep matters here only in that a value other
                ' than 1 or 2 drops the panel extensions.
                Case "Blazer" 'Blazer Jacket
                    SymbolName = "StraightSideseam"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case iBSLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    SymbolName = "PanelStyleLine"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    'Hemline Sweep
                    Select Case udtStyle.HemlineSweep
                        Case 1 ' Straight Hemline
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 ' Flared Hemline
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    'Hem
                    GetHemShapeBackDrawing()

                ' Raglan jackets take a back neckline piece from FNeckline, the front neckline
                ' setting, before the sideseam. FNeckline 1 and 11 share RaglanBJewelNeck. Values
                ' 4 and 5 are listed but add nothing, and so do unlisted values.
                ' GetNecklineBackDrawing is still called later for this style.
                Case "Raglan"
                    Select Case udtStyle.FNeckline
                        Case 1  'Front Neckline - Jewel
                            SymbolName = "RaglanBJewelNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 'Front Neckline - V-Neck
                            SymbolName = "RaglanVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 'Front Neckline - Scoop
                            SymbolName = "RaglanScoopNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 16 'Front Neckline - Curved Vee
                            SymbolName = "RaglanCurvedVeeNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 6 'Front Neckline - Square
                            SymbolName = "RaglanSquareNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 11
                            SymbolName = "RaglanBJewelNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'Front Neckline - Boat
                        Case 5 'Front Neckline - Curved Vee
                    End Select
                    'Sideseam
                    Select Case udtStyle.Casing
                        ' The raglan sideseam ignores HemlineSweep: Casing alone chooses between
                        ' StraightSideseam and the three fitted pieces. The straight extensions
                        ' follow iBSLength even for a flared sweep.
                        Case False ' No Casing
                            SymbolName = "StraightSideseam"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case True ' Casing
                            SymbolName = "FittedUpperSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ShirtCasing"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    Select Case iBSLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' The raglan hem comes from GetHemShapeBackDrawing. HemlineSweep, ignored for
                    ' the raglan sideseam, still decides between straight and flared hem symbols
                    ' there.
                    GetHemShapeBackDrawing()

                ' The cape picks one body symbol and one flared hem symbol per length class, with
                ' Case Else covering 1. It never calls GetHemShapeBackDrawing, so HemShape and
                ' HemlineSweep have no effect on it.
                Case "Cape" 'Cape
                    Select Case iBSLength
                        Case 3
                            SymbolName = "CapeLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FlaredHemLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "CapeKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FlaredHemKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "CapeShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FlaredHemShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Oversized, like Casual below, always takes the straight sideseam with its length
                ' extensions. HemlineSweep and HemShape affect only the hem, through
                ' GetHemShapeBackDrawing.
                Case "Oversized"
                    SymbolName = "StraightSideseam"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case iBSLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeBackDrawing()

                ' Dolman is the Kimono body plus a Dolman symbol: Kimono, Dolman and
                ' FittedLowerSide come first. The empty Case False means no casing adds nothing,
                ' and True adds ShirtCasing.
                Case "Dolman"
                    SymbolName = "Kimono"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Dolman"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.Casing
                        Case False
                        Case True
                            SymbolName = "ShirtCasing"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iBSLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeBackDrawing()

                ' Kimono is the Dolman path without the Dolman symbol. It has the same casing,
                ' length and hem steps.
                Case "Kimono"
                    SymbolName = "Kimono"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.Casing
                        Case False
                        Case True
                            SymbolName = "ShirtCasing"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case iBSLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeBackDrawing()

                ' Casual matches Oversized: a fixed straight sideseam, extensions by iBSLength,
                ' and a hem from GetHemShapeBackDrawing.
                Case "Casual"
                    SymbolName = "StraightSideseam"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case iBSLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    GetHemShapeBackDrawing()
                ' Jeans and Bolero are each one fixed back symbol, with no length, hem or sideseam
                ' piece. Both still pass through the kick pleat and box pleat checks below, and
                ' Bolero is later skipped by the neckline step.
                Case "Jeans"
                    SymbolName = "JeansJacketBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Bolero"
                    SymbolName = "BoleroBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Cardigan follows the J1101-M sideseam rules without UnderarmPanel. It then looks
                ' at NumBTorsoDarts, but only through a test for more than zero.
                Case "Cardigan"
                    'Hemline Sweep
                    Select Case udtStyle.HemlineSweep
                        Case 1 ' Straight Hemline
                            Select Case udtStyle.Casing
                                Case False ' No Casing
                                    SymbolName = "StraightSideseam"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case True ' Casing
                                    SymbolName = "FittedUpperSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 ' Flared Hemline
                            Select Case iBSLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                    ' Any positive count, 2 included, adds only UpperWaistDart1 with
                    ' PrincessShort, plus PrincessKnee for class 2 or PrincessLong for class 3.
                    ' The fitted-bodice dart step later in this routine does not apply to
                    ' Cardigan.
                    If udtStyle.NumBTorsoDarts > 0 Then
                        SymbolName = "UpperWaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iBSLength
                            Case 2
                                SymbolName = "PrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                    'Hem
                    GetHemShapeBackDrawing()
                ' Panel places its style line and panel extensions before the sideseam. Both
                ' HemlineSweep Selects key on the same value, so a sweep other than 1 or 2 drops
                ' the panel extensions and the sideseam together. GetHemShapeBackDrawing still
                ' runs.
                Case "Panel"
                    SymbolName = "PanelStyleLine"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    '-----Hemline Focus-----
                    Select Case udtStyle.HemlineSweep
                        Case 1  'Straight Hemline
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 'Flare Hemline
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    'Sideseam
                    Select Case udtStyle.HemlineSweep
                        ' This sideseam Select repeats the J1101-M rules without UnderarmPanel.
                        ' For example, a flared sweep at iBSLength 3 adds FlaredKnee and
                        ' FlaredLong after PanelLong.
                        Case 1 ' Straight Hemline
                            Select Case udtStyle.Casing
                                Case False ' No Casing
                                    SymbolName = "StraightSideseam"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case True ' Casing
                                    SymbolName = "FittedUpperSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 ' Flared Hemline
                            Select Case iBSLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    'Hem
                    GetHemShapeBackDrawing()
                ' Poncho is one fixed symbol with no length or hem choice.
                Case "Poncho"
                    SymbolName = "Poncho"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Tails is matched, but its body step adds no symbol. The kick pleat, box pleat,
                ' neckline and sleeve steps still run for it.
                Case "Tails"

                ' Hooded Wrap picks one back symbol by length, with Case Else covering 1. It is
                ' one of the two styles later excluded from GetNecklineBackDrawing.
                Case "Hooded Wrap"
                    Select Case iBSLength
                        Case 2
                            SymbolName = "HoodedWrapBackKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "HoodedWrapBackLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "HoodedWrapBackShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' The trench coat chooses its hem here rather than through GetHemShapeBackDrawing.
                ' The hem is always a straight hem sized by iBSLength, so HemShape and
                ' HemlineSweep never change it.
                Case "Trench Coat"
                    SymbolName = "TrenchCoatBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case iBSLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' The first Select adds sideseam extensions only for classes 2 and 3. This one
                    ' always adds a hem, because Case Else catches 1 and any other value.
                    Select Case iBSLength
                        Case 3 ' Long
                            SymbolName = "StraightHemLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 ' Knee
                            SymbolName = "StraightHemKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "StraightHemShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' Peplum starts with FittedWaistline and FittedUpperSide, and adds PeplumBelt when
                ' BeltedBack is set. The rest depends on the PeplumStyle text.
                Case "Peplum"
                    SymbolName = "FittedWaistline"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedUpperSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    If udtStyle.BeltedBack Then
                        SymbolName = "PeplumBelt"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    ' PeplumStyle is read as text from udtStyleText. Split and Waistband each add
                    ' one symbol. Any other text builds a lower body with length extensions and a
                    ' hem from GetHemShapeBackDrawing.
                    Select Case udtStyleText.PeplumStyle
                        Case "Split"
                            SymbolName = "SplitPeplumBack"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case "Waistband"
                            SymbolName = "PeplumWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case iBSLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            GetHemShapeBackDrawing()
                    End Select
            End Select

            'Back Kick Pleat
            If udtStyle.BKickPleat Then
                ' The kick pleat is added for any jacket style whenever BKickPleat is set, sized
                ' by iBSLength with Case Else covering 1. BKickPleat also makes
                ' GetNecklineBackDrawing add the open neckline extension, once, whether or not
                ' BDarts 4 is also set.
                Select Case iBSLength
                    Case 2
                        SymbolName = "KickPleatKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "KickPleatLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "KickPleatShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If

            'Select the Back Dart Style
            Select Case udtStyle.StyleName
                ' Only J1101-M gets back darts here. BDarts and NumBTorsoDarts follow the shirt
                ' routine's fitted-bodice rules, including leaving out BShoulderDarts for
                ' CollarStyle 19 and 20.
                Case "J1101-M" ' Fitted Bodices
                    Select Case udtStyle.BDarts
                        Case 0 'No Darts
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 1 'Shoulder Darts
                            If udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 Then
                                SymbolName = "BShoulderDarts"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 'Neckline Darts
                            SymbolName = "BNeckDarts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3 'Armscye Darts
                            SymbolName = "BArmscyeDarts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 4 'Center Back Darts
                            SymbolName = "BCenterDarts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 9 'Free Form Darts
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        ' No princess extension follows in this routine, so BDarts 5 or 6 gives
                        ' only the short princess piece even when iBSLength is 2 or 3.
                        Case 5 'Princess
                            SymbolName = "ShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 6 'Princess
                            Select Case udtStyle.ArmholeType
                                Case 4
                                    SymbolName = "SleevelessArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "ArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            '-------- CB Box Pleat -----------------
            If udtStyle.CbBoxPleat Then
                ' Peplum uses a single BoxPleat symbol. Every other jacket style sizes the pleat
                ' by iBSLength, for example 3 gives BoxPleatLong. The flag is the only test, so
                ' styles such as Cape or Poncho also get a pleat when it is set.
                Select Case udtStyle.StyleName
                    Case "Peplum"
                        SymbolName = "BoxPleat"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iBSLength
                            Case 2 ' Knee
                                SymbolName = "BoxPleatKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 ' Long
                                SymbolName = "BoxPleatLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "BoxPleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            End If


        End With

        ' Bolero and Hooded Wrap skip the neckline entirely. No collar, neckline or opening
        ' extension symbol appears for them, even with BDarts 4 or BKickPleat set.
        Select Case udtStyle.StyleName 'Neckline Shape
            Case "Bolero", "Hooded Wrap" ' No Neckline
            Case Else
                GetNecklineBackDrawing()
        End Select

        'Sleeve
        If udtStyle.SleeveStyle > 0 Then
            ' Jacket sleeves use the same SleeveStyle test as the shirt routine. The sleeve helper
            ' reads SleeveLenOption, not iBSLength.
            GetSleeveBackDrawing()
        End If

        ' The DeSelectAll result goes into the module-level bReturnVal, since this routine
        ' declares no local copy. ZoomAllTool runs both before and after the canvas is made
        ' visible.
        bReturnVal = gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.ZoomAllTool()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    'Jumpsuit
    Friend Sub GetMJumpsuitBackDrawing()
        ' Builds the jumpsuit back: armhole, body by style, darts for Classic only, yoke, neckline
        ' band, then the pants portion and sleeve. There is no length class in this routine. The
        ' body carries no knee or long extensions, and the leg length comes from the pants step.
        gsDrawBackCAD.Visible = False

        With gsDrawBackCAD
            .ClearDrawing()
        End With

        ' The armhole choice matches the shirt routine's, except that sleeve style 38 is not
        ' treated as sleeveless here. Sleeve styles 7 and 31 still force Classic.
        If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
            SymbolName = "Classic"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        Else
            Select Case udtStyle.ArmholeType 'Armscye
                Case 1
                    SymbolName = "Classic"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "Casual"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "StraightArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "Sleeveless"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 5
                    SymbolName = "StraightArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        '-----Body-----
        Select Case udtStyle.StyleName
            ' Classic, Casual and Oversized share one rule: Casing alone decides between
            ' StraightSideseam and the fitted upper side, lower side and casing trio. HemlineSweep
            ' is not read anywhere in this routine.
            Case "Classic"
                Select Case udtStyle.Casing
                    Case False
                        SymbolName = "StraightSideseam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case True
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ShirtCasing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Casual"
                Select Case udtStyle.Casing
                    Case False
                        SymbolName = "StraightSideseam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case True
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ShirtCasing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Oversized"
                Select Case udtStyle.Casing
                    Case False
                        SymbolName = "StraightSideseam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case True
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ShirtCasing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Raglan reads FNeckline as the jacket routine does, but FNeckline 11 gives
            ' RaglanLapelNeck here where the jacket uses RaglanBJewelNeck. Values 4 and 5 add
            ' nothing.
            Case "Raglan"
                Select Case udtStyle.FNeckline
                    Case 1  'Front Neckline - Jewel
                        SymbolName = "RaglanBJewelNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'Front Neckline - V-Neck
                        SymbolName = "RaglanVNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'Front Neckline - Scoop
                        SymbolName = "RaglanScoopNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 16  'Front Neckline - Curved Vee
                        SymbolName = "RaglanCurvedVeeNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6 'Front Neckline - Square
                        SymbolName = "RaglanSquareNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 11 'Front Neckline - lapel
                        SymbolName = "RaglanLapelNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4 'Front Neckline - Boat
                    Case 5 'Front Neckline - Curved Vee
                End Select
                Select Case udtStyle.Casing
                    Case False 'No Side Seam
                        SymbolName = "StraightSideseam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case True 'With Side Seam
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ShirtCasing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Dolman and Kimono list only Case True for Casing. Without casing they add nothing
            ' beyond their fixed symbols.
            Case "Dolman"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.Casing
                    Case True
                        SymbolName = "ShirtCasing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Kimono"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.Casing
                    Case True
                        SymbolName = "ShirtCasing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Overalls place a fixed back, a lower side and PantCrotch. This is the one style
            ' later excluded from GetJumpsuitNecklineBackDrawing, which adds PantCrotch for every
            ' other style, so the crotch symbol comes from one of the two places.
            Case "M1101-M" 'Overalls
                SymbolName = "OverallsBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Leotard takes its leg cut from GetLeotardLegStyleBackDrawing, and its open neckline
            ' and crotch from GetLeotardBackNecklineDrawing. It still passes through
            ' GetJumpsuitNecklineBackDrawing below, so both neckline helpers run for it. It is the
            ' one style skipped by the pants step.
            Case "Leotard" 'Leotard
                SymbolName = "FittedUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                GetLeotardLegStyleBackDrawing()
                GetLeotardBackNecklineDrawing()
            ' Bodysuit leg pieces are keyed on udtSetting.PantsFinLength, while the pant routines
            ' use udtStyle.PantLenOption. A flared leg, PantLegStyle 3, has symbols only for
            ' lengths 4 and 5. Any other leg style covers 1 to 5, with slim variants at 4 and 5.
            Case "Bodysuit" 'Leotard
                SymbolName = "FittedUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' PantsHemline 1 adds SlimStirrups whatever the leg style; other hemline values
                ' add nothing in this step.
                Select Case udtStyle.PantsHemline
                    Case 1
                        SymbolName = "SlimStirrups"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.PantLegStyle
                    Case 3 'Flared
                        Select Case udtSetting.PantsFinLength
                            Case 4
                                SymbolName = "FlaredCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "SlackFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case udtSetting.PantsFinLength
                            Case 1
                                SymbolName = "Shorts"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "Bermuda"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "Knee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "SlimCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "SlackSlimLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

        End Select
        'Select the Back Dart Style
        Select Case udtStyle.StyleName
            ' Only the Classic jumpsuit gets back darts. For families 0, 1, 2, 3, 4 and 9 the
            ' BDarts and NumBTorsoDarts rules match the shirt routine, including skipping
            ' BShoulderDarts for CollarStyle 19 and 20.
            Case "Classic" ' Fitted Bodices
                Select Case udtStyle.BDarts
                    Case 0 'No Darts
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 1 'Shoulder Darts
                        If udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 Then
                            SymbolName = "BShoulderDarts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2 'Neckline Darts
                        SymbolName = "BNeckDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3 'Armscye Darts
                        SymbolName = "BArmscyeDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 9 'Free Form Darts
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4 'Center Back Darts
                        SymbolName = "BCenterDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumBTorsoDarts
                            Case 1
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The princess families here add only the princess line itself. BDarts 5 gives
                    ' ShoulderPrincess alone, without the PrincessShort that the shirt and jacket
                    ' routines pair with it.
                    Case 5 'Princess
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6 'Princess
                        Select Case udtStyle.ArmholeType
                            Case 4 'Sleeveless
                                SymbolName = "SleevelessArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
        'Add Yoke
        Select Case udtStyle.UYoke
            ' The jumpsuit yoke is chosen by UYoke, not by BYoke and YokeSeam as in the shirt
            ' routine, and it applies to every jumpsuit style. A UYoke of 0 or any value above 4
            ' adds no yoke.
            Case 1 'Straight
                SymbolName = "StraightYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 2 'Pointed
                SymbolName = "PointedYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 3 'Curved
                SymbolName = "CurvedYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 4 'Western
                SymbolName = "WesternYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select


        'Neckline Band
        If udtStyle.StyleName <> "M1101-M" Then
            ' Every style except M1101-M gets GetJumpsuitNecklineBackDrawing. That helper always
            ' finishes with PantCrotch.
            GetJumpsuitNecklineBackDrawing()
        End If
        'Pants Portion
        If udtStyle.StyleName <> "Leotard" Then
            ' The pants portion comes from modWDrawingsBack.GetJumpsuitPantsBackDrawing, not from
            ' GetMJumpsuitPantsBackDrawing in this module, so changes to the legs this routine
            ' draws belong there. Leotard skips this step, because its legs were already chosen by
            ' GetLeotardLegStyleBackDrawing.
            modWDrawingsBack.GetJumpsuitPantsBackDrawing()
        End If
        'Sleeve
        If udtStyle.SleeveStyle > 0 Then
            GetSleeveBackDrawing()
        End If
        ' The module-level bReturnVal receives the DeSelectAll result here. The zoom, show, zoom
        ' order matches the jacket routine.
        bReturnVal = gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.ZoomAllTool()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Adds the leg, hemline and pocket pieces of a jumpsuit without hiding or clearing the canvas,
    ''' so it relies on a caller that has already started the sketch. It stores DeSelectAll in the
    ''' module field, zooms once, and leaves visibility as the caller set it.
    ''' </summary>
    Friend Sub GetMJumpsuitPantsBackDrawing()
        Dim iPantLength As Integer

        ' PantLenOption gives the pant length class: 1 short, 2 bermuda, 3 knee, 4 capri, 5 long,
        ' going by the Case comments. Any other value adds no length-specific symbol in the
        ' Selects below.
        iPantLength = udtStyle.PantLenOption

        With gsDrawBackCAD
            ' BDarts 5 or 6 replaces the crotch-cut logic with PrincessPant plus a trousers piece
            ' for the length, regardless of CrotchCut. At length 5 that piece is TrousersStraight
            ' whatever PantLegStyle is.
            Select Case udtStyle.BDarts
                Case 5, 6
                    SymbolName = "PrincessPant"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case iPantLength ' short
                        Case 1
                            SymbolName = "TrousersShorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 'bermuda
                            SymbolName = "TrousersBermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 'knee
                            SymbolName = "TrousersKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'capri
                            SymbolName = "TrousersCapri"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 5 'long
                            SymbolName = "TrousersStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Else
                    ' Without princess seams, only CrotchCut 2 adds trousers pieces; any other cut
                    ' adds none here. At length 5 the leg style picks the variant, with 2 and 4
                    ' sharing plain Trousers. An unlisted leg style adds nothing.
                    Select Case udtStyle.CrotchCut
                        Case 2 'Extended Crotch
                            Select Case udtStyle.PantLenOption
                                Case 1 ' short
                                    SymbolName = "TrousersShorts"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'bermuda
                                    SymbolName = "TrousersBermuda"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'knee
                                    SymbolName = "TrousersKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'capri
                                    SymbolName = "TrousersCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5 'long
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4 'Straight
                                            SymbolName = "Trousers"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1 'Slim
                                            SymbolName = "TrousersSlim"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3 'Flared
                                            SymbolName = "TrousersFlared"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5 'BootCut
                                            SymbolName = "TrousersBootCut"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select

            End Select
            '-----Hemline from PANT MENUES----- Pants Hemline Options
            Select Case udtStyle.PantsHemline
                ' PantsHemline 3 skips the plain leg symbols, and GetPantsBackHemlineDrawing then
                ' adds rolled-up cuff symbols for that case. Every other hemline value, unlisted
                ' ones included, adds the leg symbol for the length.
                Case 3 'Rolled Up

                Case Else
                    Select Case iPantLength
                        Case 1
                            '-----Shorts-----
                            SymbolName = "Shorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            '-----Bermuda-----
                            SymbolName = "Bermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            '-----Knee-----
                            SymbolName = "Knee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'Capri
                            ' Capri and long legs pick by PantLegStyle 1 to 5. For example, length
                            ' 5 with leg style 2 adds SlackTaperedLong, and an unlisted leg style
                            ' adds nothing.
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    SymbolName = "Capri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1
                                    SymbolName = "SlimCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "BootCutCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "StraightCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 5 'Long
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    SymbolName = "SlackTaperedLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1
                                    SymbolName = "SlackSlimLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "SlackFlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SlackStraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "BootCutLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
            'Pants Back Hemline
            GetPantsBackHemlineDrawing()

            'PocketBack
            If udtStyleText.UPocket <> "No Pocket" Then
                ' A pocket is added for any UPocket text other than the exact string No Pocket.
                ' Text that GetPantsPocketBackDrawing does not list adds nothing.
                GetPantsPocketBackDrawing()
            End If

            ' DeSelectAll and ZoomAllTool run inside the With block. Visibility is left to the
            ' caller, since this routine never hides the canvas.
            bReturnVal = gsDrawBackCAD.DeSelectAll()
            .ZoomAllTool()
        End With
    End Sub

    'IN ORDER - PLEASE FOLLOW THIS CHART: Legs->Crotch->Back->Fly
    '(as shown in the drawing section in the manual.)

    ' ------------- LEG STYLE STARTS FIRST  ---------------
    ' ------------- CROTCH STARTS SECOND  ---------------
    Friend Sub GetMPantsBackDrawing()
        ' Builds the pants back. The local dpP0 and SymbolName shadow the module fields, so
        ' symbols chosen directly here leave the module-level SymbolName unchanged. Helpers called
        ' from here, such as GetPantBackDarts, still write the module field.
        Dim dpP0 As Point2d
        Dim SymbolName As String
        Dim iPantLength As Integer

        gsDrawBackCAD.Visible = False

        ' Read once for the plain-leg Selects. Several branches below read udtStyle.PantLenOption
        ' directly, which holds the same value during this call.
        iPantLength = udtStyle.PantLenOption

        With gsDrawBackCAD
            ' After clearing, symbols go in fixed stages: body and legs by style, the shared back
            ' hemline for listed styles, back darts, waist treatment, then pockets.
            .ClearDrawing()
            '---No Pocket---
            Select Case udtStyle.StyleName
                ' These ten styles share the plain trouser path. P1105-M and Hip Huggers swap the
                ' lower side and crotch for hip-hugger versions, and the waist step later gives
                ' both a hip-hugger waist too.
                Case "P1102-M", "P1103-M", "P1104-M", "P1105-M", "Hip Huggers", _
                "No Sideseam", "Chevron", "Stretch Yoke", "Sailor", "Bike Shorts" ' Pants without Hip Pockets Back
                    '---Body---
                    If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Then
                        SymbolName = "HipHuggerHipCurve"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HipHuggerPantCrotch"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    'Pants Yoke
                    Select Case udtStyle.StyleName
                        ' Only P1105-M adds JeansYoke, so Hip Huggers, though it shares the
                        ' hip-hugger body, gets no yoke symbol.
                        Case "P1105-M"
                            SymbolName = "JeansYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' Extended crotch, CrotchCut 2, adds a trousers outline per length, on top of
                    ' the leg symbols that follow. Any other cut leaves only those leg symbols.
                    Select Case udtStyle.CrotchCut
                        Case 2 'Extended Crotch
                            Select Case udtStyle.PantLenOption
                                Case 1 ' short
                                    SymbolName = "TrousersShorts"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'bermuda
                                    SymbolName = "TrousersBermuda"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'knee
                                    SymbolName = "TrousersKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'capri
                                    SymbolName = "TrousersCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5 'long
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4 'Straight
                                            SymbolName = "Trousers"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1 'Slim
                                            SymbolName = "TrousersSlim"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3 'Flared
                                            SymbolName = "TrousersFlared"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5 'BootCut
                                            SymbolName = "TrousersBootCut"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                    '-----Hemline from PANT MENUES----- Pants Hemline Options
                    Select Case udtStyle.PantsHemline
                        ' As in GetMJumpsuitPantsBackDrawing, rolled-up hems get no plain leg
                        ' symbol here. Their cuff pieces come from GetPantsBackHemlineDrawing,
                        ' which runs for all ten of these styles.
                        Case 3 'Rolled Up

                        Case Else
                            Select Case iPantLength
                                Case 1
                                    '-----Shorts-----
                                    SymbolName = "Shorts"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    '-----Bermuda-----
                                    SymbolName = "Bermuda"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    '-----Knee-----
                                    SymbolName = "Knee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Capri
                                    ' Capri legs have a symbol for every leg style 1 to 5, with 2
                                    ' as plain Capri. Long legs likewise cover 1 to 5, with 2 as
                                    ' SlackTaperedLong.
                                    Select Case udtStyle.PantLegStyle
                                        Case 2
                                            SymbolName = "Capri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1
                                            SymbolName = "SlimCapri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "FlaredCapri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "BootCutCapri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "StraightCapri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case 5 'Long
                                    Select Case udtStyle.PantLegStyle
                                        Case 2
                                            SymbolName = "SlackTaperedLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1
                                            SymbolName = "SlackSlimLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "SlackFlaredLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "SlackStraightLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "BootCutLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                    'Pants Back Hemline
                    If udtStyle.StyleName = "Bike Shorts" Then
                        ' Bike Shorts adds BikePants on top of whatever leg symbols were chosen
                        ' above, including for rolled-up hems.
                        SymbolName = "BikePants"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    ' Chevron adds a chevron line only for slim, flared or boot-cut legs,
                    ' PantLegStyle 1, 3 or 5. Tapered and straight chevron legs get none.
                    If udtStyle.StyleName = "Chevron" Then
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                SymbolName = "ChevronSlim"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ChevronFlared"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "ChevronBootCut"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                ' Sweat pants pick one leg symbol per length and are absent from the hemline and
                ' dart lists below, so PantsHemline and NumBWaistDarts have no effect on them. The
                ' waist and pocket steps still apply.
                Case "Sweat Pants"
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.PantLenOption
                        Case 1 ' Short
                            SymbolName = "SweatPantsShorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 ' Bermuda
                            SymbolName = "SweatPantsBermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 ' Knee
                            SymbolName = "SweatPantsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 ' Capri
                            SymbolName = "SweatPantsCapri"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 5 ' Long
                            SymbolName = "SweatPantsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' Hiking pants have a fixed leg symbol with no length choice. They are the only
                ' style outside the ten-style trouser group that gets GetPantBackDarts.
                Case "Hiking Pants"
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "HikingPants"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Briefs place one WaistDart1 directly, without GetPantBackDarts, so
                ' NumBWaistDarts and SsDrop do not affect them. P1106-M below is the same set
                ' without the dart.
                Case "Briefs"
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Briefs"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "WaistDart1"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' P1101-M is a single BoxersBack symbol. It still goes through the waist and
                ' pocket steps, where LWaist picks its waist treatment.
                Case "P1101-M" 'Original Boxer Short
                    SymbolName = "BoxersBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Work Out uses fixed leg symbols per length without reading PantLegStyle. It is
                ' in the hemline list below, though, so its hem still follows PantsHemline and
                ' PantLegStyle.
                Case "Work Out"
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.PantLenOption
                        Case 1 'Short
                            SymbolName = "Shorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 ' Bermuda
                            SymbolName = "Bermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 ' Knee
                            SymbolName = "Knee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 ' Capri
                            SymbolName = "Capri"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 5 ' Long
                            SymbolName = "SlackStraightLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Panel adds a side panel curve and a panel leg per length; only PantLegStyle 1
                ' has slim panel variants at capri and long. The plain leg Select that follows
                ' adds a second, leg-style outline for the same length.
                Case "Panel"
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    'Side Panel
                    SymbolName = "PanelHipCurve"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.PantLenOption
                        Case 1 'Short
                            SymbolName = "PanelPantShorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 ' Bermuda
                            SymbolName = "PanelPantBermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 ' Knee
                            SymbolName = "PanelPantKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 ' Capri
                            Select Case udtStyle.PantLegStyle
                                Case 1 'Slim
                                    SymbolName = "PanelPantSlimCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "PanelPantCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 5 ' Long
                            Select Case udtStyle.PantLegStyle
                                Case 1 'Slim
                                    SymbolName = "PanelPantSlim"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "PanelPant"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    '-----Hemline from PANT MENUES----- Pants Hemline Options
                    Select Case udtStyle.PantsHemline
                        ' Panel legs skip the plain leg symbol only when PantsHemline is 3. Flared
                        ' and boot cut legs have no symbol in this block.
                        Case 3 'Rolled Up

                        Case Else
                            Select Case udtStyle.PantLenOption
                                Case 1
                                    '-----Shorts-----
                                    SymbolName = "Shorts"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    '-----Bermuda-----
                                    SymbolName = "Bermuda"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    '-----Knee-----
                                    SymbolName = "Knee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Capri
                                    Select Case udtStyle.PantLegStyle
                                        Case 2
                                            SymbolName = "Capri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1
                                            SymbolName = "SlimCapri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "StraightCapri"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case 5 'Long
                                    Select Case udtStyle.PantLegStyle
                                        Case 2
                                            SymbolName = "SlackTaperedLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1
                                            SymbolName = "SlackSlimLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "SlackStraightLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                ' Tights place ElasticWaist in their body step, whatever LWaist holds, with a
                ' crotch and lower side. PantsHemline 1 adds SlimStirrups here, and Tights are
                ' also in the shared hemline list below.
                Case "Tights"
                    SymbolName = "ElasticWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.PantsHemline
                        Case 1
                            SymbolName = "SlimStirrups"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' Flared tights have leg symbols only for capri and long. Every other leg
                    ' style uses plain names for 1 to 3 and slim variants for 4 and 5, as the
                    ' jumpsuit bodysuit does, but keyed on PantLenOption.
                    Select Case udtStyle.PantLegStyle
                        Case 3 'Flared
                            Select Case udtStyle.PantLenOption
                                Case 4
                                    SymbolName = "FlaredCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "SlackFlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtStyle.PantLenOption
                                Case 1
                                    SymbolName = "Shorts"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "Bermuda"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "Knee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SlimCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "SlackSlimLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                ' Bikini Briefs use the leotard leg cuts 1 to 3 inline. LeotardLegStyle 4, which
                ' GetLeotardLegStyleBackDrawing maps to LittleBoy, adds nothing here.
                Case "Bikini Briefs" 'Bikini Briefs
                    SymbolName = "Waistline"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.LeotardLegStyle
                        Case 1
                            SymbolName = "HipCut"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "HighCut"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "ThighCut"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case "String Bikini" 'Bikini Briefs
                    SymbolName = "StringBikini"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' P1106-M matches Briefs without the waist dart, and it is in neither the hemline
                ' nor the dart list.
                Case "P1106-M" 'Original Boxer Short at Longest Crotch Length
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Briefs"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

            Select Case udtStyle.StyleName
                ' Only these styles get the shared back hem from GetPantsBackHemlineDrawing.
                ' Styles whose bodies are one fixed set, such as Briefs, Sweat Pants, Hiking Pants
                ' and the bikinis, are left out.
                Case "P1102-M", "P1103-M", "P1104-M", "P1105-M", "Hip Huggers", "Panel", "No Sideseam", "Chevron", "Sailor", "Bike Shorts", "Work Out", "Stretch Yoke", "Tights"
                    GetPantsBackHemlineDrawing()
            End Select
            '---Darts---
            Select Case udtStyle.StyleName
                ' GetPantBackDarts is called for five styles, each in its own Case. Any style not
                ' listed gets no back waist darts from this step.
                Case "P1103-M" 'Peg Leg
                    GetPantBackDarts()
                Case "P1104-M" ' Chinos
                    GetPantBackDarts()
                Case "Chevron"
                    GetPantBackDarts()
                Case "No Sideseam"
                    GetPantBackDarts()
                Case "Hiking Pants"
                    GetPantBackDarts()
            End Select
            '---Waist---
            Select Case udtStyle.StyleName
                ' Both bikini styles match an empty Case and get no waist symbol, and Stretch Yoke
                ' replaces the waist treatment with its yoke. Every other style is decided by
                ' LWaist. An LWaist outside 1 to 4, 7, 8 and 10 adds no waist symbol.
                Case "Bikini Briefs", "String Bikini"
                Case "Stretch Yoke" 'Stretch Yoke
                    SymbolName = "StretchYoke"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case udtStyle.LWaist
                        Case 1, 7, 8
                            ' LClosure 4 adds a fly-front waistband in both zipper-waist variants.
                            ' The hip-hugger test here covers the same two styles that got
                            ' hip-hugger body pieces above.
                            If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Then
                                SymbolName = "HipHuggerWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                If udtStyle.LClosure = 4 Then
                                    SymbolName = "HipWaistbandFlyFront"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Else
                                SymbolName = "ZipperWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                If udtStyle.LClosure = 4 Then
                                    SymbolName = "WaistbandFlyFront"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            End If
                        ' A facing waist has no fly-front variant, so LClosure is not read in this
                        ' Case.
                        Case 2

                            If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Then
                                SymbolName = "HipHuggerFacingWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "FacingWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        ' Elastic waists, LWaist 3, 4 or 10, add both the waist band and a gathers
                        ' symbol, for every style that reaches this Select.
                        Case 3, 4, 10
                            SymbolName = "ElasticWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ElasticGathers"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            '---Pocket---
            If udtStyleText.UPocket <> "No Pocket" Then
                ' The same pocket rule as in the jumpsuit pant step: any text other than No Pocket
                ' is passed to the pocket helper.
                GetPantsPocketBackDrawing()
            End If

            bReturnVal = gsDrawBackCAD.DeSelectAll()
            .ZoomAllTool()
        End With
        ' Visibility and the second zoom happen outside the With block; the first zoom ran while
        ' the canvas was still hidden.
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub
    '--- Sleeve ---
    Private Sub GetSleeveBackDrawing()
        Dim iSleeveLen As Integer

        ' SleeveLenOption gives the sleeve length class: 1 short, 2 elbow, 3 mid, 4 long. Almost
        ' every Select below keys its variant on it. A value outside 1 to 4 drops every
        ' length-sized piece, leaving only length-free symbols such as ShortCap, Cap and the
        ' NoCuffLong of style 16.
        iSleeveLen = udtStyle.SleeveLenOption
        With gsDrawBackCAD
            ' SleeveStyle picks the sleeve body. In the set-in families, SleeveSeam 4 swaps the
            ' SetIn piece for its flared counterpart at the same length. For example, style 2 at
            ' length 4 with seam 4 gives FlaredSleeveLong.
            Select Case udtStyle.SleeveStyle '"Short - 1","Elbow - 2", "Mid Bicep - 3", "Long - 4"
                Case 2 'Flared Sleeve
                    Select Case iSleeveLen
                        Case 1 '----Short----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 2 '     ----Elbow----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3 '     ----Med----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 4 '     ----Long----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

                ' Bell and bishop sleeves ignore SleeveSeam and have their own piece per length.
                ' Both are also in the no-cuff list below, so only the placket, hem shape and cuff
                ' style steps can add more.
                Case 5 ' Bell Sleeve
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "BellShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "BellElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "BellMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "BellLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 26 ' Bishop Sleeve
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "BishopShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "BishopElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "BishopMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "BishopLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Styles 6, 9 and 16 add a split line over the set-in or flared base. ArmholeType
                ' 1 gives the Classic split and 2 or 3 the Casual split, so armholes 4 and 5 get
                ' the base sleeve only. For example, style 9 at length 2 with seam 1 and armhole 2
                ' gives SetInElbow then CasualSplitElbow.
                Case 6, 9, 16 'Split Bicep, Set In Front Bicep and Back Flared
                    Select Case iSleeveLen
                        Case 1 '----Short----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    SymbolName = "ClassicSplitShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2, 3
                                    SymbolName = "CasualSplitShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 '----Elbow----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    SymbolName = "ClassicSplitElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2, 3
                                    SymbolName = "CasualSplitElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3 '----Med----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    SymbolName = "ClassicSplitMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2, 3
                                    SymbolName = "CasualSplitMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 4 '----Long----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    SymbolName = "ClassicSplitLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2, 3
                                    SymbolName = "CasualSplitLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    'Back Vent
                Case 31 'Cap Sleeve
                    ' Cap sleeves 31 and 7 are single fixed symbols with no length choice. The
                    ' back cuff step further down skips both.
                    SymbolName = "ShortCap"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 7 'Cap Sleeve
                    SymbolName = "Cap"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Style 11 adds pleat lines over the base sleeve, Classic for ArmholeType 1 and
                ' Casual for 2 or 3. Any other armhole gets neither the base nor the pleat.
                Case 11
                    Select Case udtStyle.ArmholeType
                        Case 1
                            Select Case iSleeveLen
                                Case 1
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredSleeveShort"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInShort"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "ClassicPleatedShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredSleeveElbow"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInElbow"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "ClassicPleatedElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 '     ----Mid----
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredMed"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInMed"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "ClassicPleatedMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 '     ----Long----
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredSleeveLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "ClassicPleatedLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                        Case 2, 3
                            Select Case iSleeveLen
                                Case 1
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredSleeveShort"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInShort"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "CasualPleatedShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredSleeveElbow"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInElbow"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "CasualPleatedElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 '     ----Mid----
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredMed"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInMed"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "CasualPleatedMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 '     ----Long----
                                    Select Case udtStyle.SleeveSeam
                                        Case 4 'Flared
                                            SymbolName = "FlaredSleeveLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                    SymbolName = "CasualPleatedLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                ' Style 17 always uses set-in pieces and never reads SleeveSeam. Styles 20 and 21
                ' below check SleeveSeam only at length 4.
                Case 17 'Set in Short Sleeve
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "SetInShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "SetInElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 '     ----Mid----
                            SymbolName = "SetInMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 '     ----Long----
                            SymbolName = "SetInLong"

                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' The tapered sleeve is set-in at lengths 1 to 3. Only at length 4 can SleeveSeam
                ' 4 switch it to FlaredSleeveLong.
                Case 20 'Tapered Sleeve
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "SetInShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "SetInElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 '     ----Mid----
                            SymbolName = "SetInMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 '     ----Long----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                Case 21 'Fitted Cuffed Sleeve
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "SetInShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "SetInElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 '     ----Mid----
                            SymbolName = "SetInMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 '     ----Long----
                            Select Case udtStyle.SleeveSeam
                                Case 4 'Flared
                                    SymbolName = "FlaredSleeveLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                ' The kimono sleeve has one piece per length and ignores SleeveSeam and
                ' ArmholeType.
                Case 22 'Kimono Sleeve
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "KimonoShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "KimonoElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 '     ----Mid----
                            SymbolName = "KimonoMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 '     ----Long----
                            SymbolName = "KimonoLong"

                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' These styles are matched but add no sleeve body. The placket, cuff and hem steps
                ' below still run for them, and only style 1 is also in the no-cuff list.
                Case 1 ' Not final. (Actualy from Normal Converted Pattern)
                Case 3 ' Not final. (Actualy from Normal Converted Pattern)
                Case 4 ' Not final. (Actualy from Normal Converted Pattern)
                Case 8 ' Not final. (Actualy from Normal Converted Pattern)
                Case 10 ' Not final. (Actualy from Normal Converted Pattern)
                Case 12 ' Not final. (Actualy from Normal Converted Pattern)
                Case 13 ' Not final. (Actualy from Normal Converted Pattern)
                Case 14 ' Not final. (Actualy from Normal Converted Pattern)
                Case 15 ' Not final. (Actualy from Normal Converted Pattern)
                Case 18 ' Not final. (Actualy from Normal Converted Pattern)
                Case 19 ' Not final. (Actualy from Normal Converted Pattern)
            End Select
            '-----For All Menues-----
            '---Back Placket---

            If udtStyle.SleevePlacket > 0 Then
                ' Any positive SleevePlacket adds a placket sized by the sleeve length, whatever
                ' the sleeve style or seam.
                Select Case iSleeveLen
                    Case 1
                        SymbolName = "PlacketShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PlacketElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PlacketMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PlacketLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
            '---Back Cuff---
            If udtStyle.SleeveStyle <> -1 Then
                ' Styles 1, 5, 7, 26, 31 and 38 get no SleeveHem or NoCuff piece, and style 16
                ' always ends in NoCuffLong whatever its length. For other styles, a positive
                ' SleeveCuff gives a SleeveHem piece and zero or less gives a NoCuff piece. For
                ' example, style 17 at length 3 with no cuff adds NoCuffMed.
                Select Case udtStyle.SleeveStyle
                    Case 1, 5, 7, 26, 31, 38
                        'No Cuff and Hem Style
                    Case 16
                        SymbolName = "NoCuffLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' Flared seams, SleeveSeam 4, take this empty branch and add no hem or
                        ' cuff-edge piece in this step.
                        If udtStyle.SleeveSeam = 4 Then
                        Else
                            If udtStyle.SleeveCuff > 0 Then 'With Cuff
                                Select Case iSleeveLen
                                    Case 1
                                        SymbolName = "SleeveHemShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "SleeveHemElbow"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SleeveHemMed"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "SleeveHemLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Else 'No Cuff
                                Select Case iSleeveLen
                                    Case 1
                                        SymbolName = "NoCuffShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "NoCuffElbow"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "NoCuffMed"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "NoCuffLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                        End If
                End Select
            End If

            '---Cuff Hem---
            Select Case udtStyle.SleeveHemShape
                ' SleeveHemShape adds gathers (3) or pleats (4) at the sleeve end independently of
                ' the cuff style, so both can appear together. Other values add nothing.
                Case 3 'Gathers
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "GathersShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "GathersElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "GathersMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "GathersLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4 'Pleated
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "PleatedHemShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "PleatedHemElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "PleatedHemMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "PleatedHemLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
            '=== Cuff Styles ===
            Select Case udtStyle.SleeveCuff
                ' Cuff symbols depend on SleeveCuff alone, not on SleeveStyle, so even a cap or
                ' bell sleeve gets one if SleeveCuff is set. Values 1, 19, 12 and 13 all use the
                ' barrel cuff pieces.
                Case 1, 19 'Barrel Cuff
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "BarrelCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "BarrelCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "BarrelCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "BarrelCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2, 14 'French Cuff
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "FrenchCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "FrenchCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "FrenchCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "FrenchCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' The band cuff uses BandCuffshort only at the short length. Longer sleeves take
                ' the KnitCuff pieces.
                Case 3 'Band Cuff
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "BandCuffshort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "KnitCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "KnitCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "KnitCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4 'Western Cuff
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "WesternCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "WesternCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "WesternCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "WesternCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 7 'Roll Up
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "RollUpCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "RollUpCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "RollUpCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "RollUpCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 9 'Wing Cuff
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "WingCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "WingCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "WingCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "WingCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 12 ' Barrel Cuff w/ Vent
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "BarrelCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "BarrelCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "BarrelCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "BarrelCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 13 'Barrel Tabbed Cuffs
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "BarrelCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "BarrelCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "BarrelCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "BarrelCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' Rib cuffs have their own piece for each length 1 to 4. Any SleeveCuff not listed
                ' in this Select, including 0, adds no cuff symbol.
                Case 8 ' Rib Cuff
                    Select Case iSleeveLen
                        Case 1
                            SymbolName = "RibCuffShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "RibCuffElbow"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "RibCuffMed"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "RibCuffLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

        End With
    End Sub
    '==== Neckline Back Drawing ====
    Private Sub GetNecklineBackDrawing()
        ' Local dpP0 and SymbolName shadow the module fields for the whole of this routine.
        Dim dpP0 As Point2d
        Dim SymbolName As String

        Select Case giGarmentType
            Case 2, 5 'Shirts and Tops
            Case Else 'EVERY OTHER GARMENT
                If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then '{LONG}
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then '{KNEE}
                Else '{SHORT}
                End If
        End Select

        With gsDrawBackCAD
            ' CollarStyle 0 means no collar. In that case FNeckline 11, 12 or 14 forces BackCollar
            ' whatever BNeckline says. Otherwise BNeckline 1 to 6 picks the back shape, and any
            ' other value adds none.
            If udtStyle.CollarStyle = 0 Then
                '=== No Collar ====
                Select Case udtStyle.FNeckline
                    Case 11 ' Alt Band
                        SymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 12 'Leotard Neck Band
                        SymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 14 'Alt 2 Neckeline
                        SymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.BNeckline
                            Case 1 ' Jewel
                                SymbolName = "BJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '------------------------------------------------
                            Case 2 'SCOOP
                                SymbolName = "BackScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '-------------------------------------------------
                            Case 3 'VNECK
                                SymbolName = "BackVNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '--------------------------------------------------
                            Case 4 'BOAT
                                SymbolName = "BackBoat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '----------------------------------------------------
                            Case 6 'SQUARE
                                SymbolName = "BackSquare"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '-------------------------------------------------------
                            Case 5 'CURVED VEE
                                SymbolName = "BackCurvedVee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Else ' With Collar
                ' With a collar, CollarStyle picks the back shape. Any style not listed falls to
                ' BFlatCollar, including negative or unknown numbers, so every collared garment
                ' gets some back neckline symbol.
                Select Case udtStyle.CollarStyle 'UNDERCOLLARS ARE ALL FLAT BACK SHAPES 
                    Case 4, 5, 6 'MANDARIN UNDERCOLLAR BACK SHAPE
                        SymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 9 'TURTLENECK COLLAR BACK SHAPE (bshp9.drw)
                        SymbolName = "BackTurtleNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 8, 11 'KNIT COLLAR BACK SHAPE (bshp11.drw)
                        SymbolName = "BKnitBand"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 16 'FITTED HOOD BACK SHAPE
                        ' The fitted hood passes both the hood and a jewel neckline, the only
                        ' collar case here with two symbols.
                        SymbolName = "BFittedHood"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "BJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 29, 43 ' RIBBING COLLAR BACK SHAPE (bshp20.drw)
                        ' Ribbing collars 29 and 43 share BRibbing.
                        ' GetNecklineExtensionBackDrawing lists only 29, so 43 gets no open
                        ' ribbing shape there.
                        SymbolName = "BRibbing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 19, 20 ' SAILOR COLLAR BACK SHAPES (bshp26.drw)
                        ' Sailor collars 19 and 20 get BSailor. The dart steps of the bodice
                        ' routines leave out BShoulderDarts for the same two values.
                        SymbolName = "BSailor"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 44 ' SCOOP COLLAR
                        SymbolName = "BScoopCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 28, 38 'JEWEL UNDERCOLLARS ARE ALL JEWEL BACK SHAPES 
                        SymbolName = "BJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case Else 'FLAT UNDERCOLLAR (bshp1.drw)
                        ' Collar styles not named above land here, among them 1, 2, 7 and 37,
                        ' which the extension helper maps to other open shapes.
                        SymbolName = "BFlatCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '-------------------------------------------------------
                End Select
            End If
            '----------------------------------------
            If udtStyle.BDarts = 4 Then ' Center Back Darts
                ' The open-back extension is added once when any of three conditions holds: BDarts
                ' 4, BKickPleat, or CbBackStyle 2. The ElseIf chain stops at the first true one,
                ' so two conditions together still give a single call.
                GetNecklineExtensionBackDrawing()
            ElseIf udtStyle.BKickPleat Then ' Kick Pleat Neckline
                GetNecklineExtensionBackDrawing()
            ElseIf udtStyle.CbBackStyle = 2 Then 'Box Pleat Neckline
                GetNecklineExtensionBackDrawing()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Adds open neckline and centre-back extension symbols for GetNecklineBackDrawing, its only
    ''' caller in this module. The pieces are sized by a length class this routine computes itself.
    ''' </summary>
    Private Sub GetNecklineExtensionBackDrawing()
        Dim SymbolName As String
        Dim dpP0 As Point2d
        Dim iBSLength As Integer

        'Back Sideseam Length
        Select Case giGarmentType
            ' giGarmentType 5 gives class 0 and 2 gives class 1; both add only OpenExtension at
            ' the end. Other types use the jacket routine's midpoint test. For example, gdSideseam
            ' 40, KneeDepth 24 and FinLength 30 give class 2.
            Case 5  ' Tops
                iBSLength = 0
            Case 2  ' Shirts
                iBSLength = 1
            Case Else
                If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then '{LONG}
                    iBSLength = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then '{KNEE} 
                    iBSLength = 2
                Else '{SHORT}
                    iBSLength = 1
                End If
        End Select
        With gsDrawBackCAD
            ' Without a collar, BNeckline picks the open shape. Unlike the closed neckline step,
            ' FNeckline 11, 12 and 14 get no special case here, and a BNeckline outside 1 to 6
            ' adds nothing.
            If udtStyle.CollarStyle = 0 Then
                Select Case udtStyle.BNeckline
                    Case 1 'JEWEL            
                        SymbolName = "FOpenBJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'SCOOP
                        SymbolName = "OpenScoop"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6 'SQUARE
                        SymbolName = "OpenSquare"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'VNECK
                        SymbolName = "OpenVNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5 'CURVED VEE
                        SymbolName = "OpenCurvedVee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4 'BOAT
                        SymbolName = "OpenBoat"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Else
                ' This collar list differs from the closed one. Unlisted styles, such as 38, 43 or
                ' any unknown value, add no collar symbol instead of a flat one. Sport mandarin,
                ' 37, gets SportBackCollar here although the closed step gives it BFlatCollar.
                Select Case udtStyle.CollarStyle
                    Case 1, 2, 7, 18, 21, 26, 27, 36 'FLAT BACK SHAPE (bshp1.drw)
                        SymbolName = "OpenBFlatCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '-------------------------------2,4,5,6 MANDARIN BACK SHAPE------------------------------------------------
                    Case 4, 5, 6 'MANDARIN COLLAR BACK SHAPE (bshp2.drw)
                        SymbolName = "FOpenBackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '----------------------------------------------------------------------------------------------
                    Case 37 ' SPORT MANDARIN BACK SHAPE
                        SymbolName = "SportBackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 8, 11 'KNIT COLLAR BACK SHAPE (bshp11.drw)
                        SymbolName = "FOpenBKnitBand"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 9 'TURTLENECK COLLAR BACK SHAPE (bshp9.drw)
                        SymbolName = "BackTurtleNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 16 'Open Band Neck - Alt.2 1/3/05
                        SymbolName = "FOpenBFittedHood"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 29 ' FOPEN RIBBING COLLAR BACK SHAPE (bshp20.drw)
                        SymbolName = "FOpenBRibbing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 19, 20 ' FOPEN SAILOR COLLAR BACK SHAPES (bshp26.drw)
                        SymbolName = "FOpenBSailor"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 28 'JEWEL UNDERCOLLARS ARE ALL JEWEL BACK SHAPES
                        SymbolName = "FOpenBJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 44 'Scoop Collar
                        SymbolName = "FOpenBScoopCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 34 'Mock Flat Collar
                        SymbolName = "FOpenBMockFlat"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' These styles are matched on purpose and add no open collar piece.
                    ' OpenExtension below is still passed for them.
                    Case 3 ' no back pieces
                    Case 10
                    Case 12
                    Case 13
                    Case 14
                    Case 15
                    Case 17
                    Case 22
                    Case 23
                    Case 24
                    Case 25
                    Case 30
                    Case 31
                    Case 32
                    Case 33
                    Case 35
                End Select
            End If
            'UNDERCOLLARS ARE ALL OPEN FLAT BACK SHAPES (bshp4.drw)
            SymbolName = "OpenExtension"
            ' OpenExtension is passed for every garment type, neckline and collar. The Select
            ' after it adds OpenSheathExtension for class 2, and both the sheath and long
            ' extensions for class 3, so classes 0 and 1 stop here.
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            'Notch back extension (SHIRT DART) only
            Select Case iBSLength
                ' Class 3 repeats the knee-level sheath piece before the long one, so a long
                ' garment carries both.
                Case 2 'KNEE LENGTH
                    SymbolName = "OpenSheathExtension"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3 'LONG
                    SymbolName = "OpenSheathExtension"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "OpenLongExtension"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End With
    End Sub

    'Jumpsuit
    Private Sub GetJumpsuitNecklineBackDrawing()
        Dim dpP0 As Point2d
        Dim SymbolName As String

        With gsDrawBackCAD
            ' Each jumpsuit neckline gets two symbols: a closed shape, then an open one from a
            ' second Select. Without a collar, FNeckline 11 and 14 force BackCollar and BNeckline
            ' picks otherwise. FNeckline 12 is not in that first list, so it gets its BNeckline
            ' shape there but FOpenBackCollar in the open step.
            If udtStyle.CollarStyle = 0 Then
                Select Case udtStyle.FNeckline
                    Case 11 'Front Neckline - Alt Band
                        SymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 14 'Front Neckline - Alt 2
                        SymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.BNeckline
                            Case 1 ' JEWEL
                                SymbolName = "BJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '------------------------------------------------
                            Case 2 'SCOOP
                                SymbolName = "BackScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '-------------------------------------------------
                            Case 3 ' V NECK
                                SymbolName = "BackVNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '--------------------------------------------------
                            Case 4 'BOAT
                                SymbolName = "BackBoat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '----------------------------------------------------
                            Case 6 'SQUARE
                                SymbolName = "BackSquare"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '-------------------------------------------------------
                            Case 5 'CURVED VEE
                                SymbolName = "BackCurvedVee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                ' as the user also to use the open front neckline option.
                Select Case udtStyle.FNeckline
                    ' The open step's Case Else falls back to FOpenBJewel. A BNeckline of 1, or
                    ' any unlisted value, still gets an open jewel shape, while the closed step
                    ' above adds nothing for unlisted values.
                    Case 11, 12, 14 ' Front - Alt Band, Leotard Neck Band, Alt 2 Neckline
                        SymbolName = "FOpenBackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.BNeckline
                            Case 2 'SCOOP
                                SymbolName = "OpenScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '-------------------------------------------------
                            Case 3 ' V NECK
                                SymbolName = "OpenVNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '--------------------------------------------------
                            Case 5 'CURVED VEE
                                SymbolName = "OpenCurvedVee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '-------------------------------------------------------
                            Case 6 'SQUARE
                                SymbolName = "OpenSquare"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4 'BOAT
                                SymbolName = "OpenBoat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                '----------------------------------------------------
                            Case Else 'JEWEL
                                SymbolName = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Else
                ' Collared jumpsuits also get a closed shape and then an open one. These lists add
                ' 41 to the flat group, and turtleneck 9 joins the knit band in the open step.
                ' Unlisted styles such as 43 or 44 add neither, unlike GetNecklineBackDrawing,
                ' which falls back to BFlatCollar.
                Select Case udtStyle.CollarStyle
                    Case 1, 2, 7, 18, 21, 26, 27, 36, 41 'FLAT BACK SHAPE (bshp1.drw)
                        SymbolName = "BFlatCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                        '-------------------------------2,4,5,6 MANDARIN BACK SHAPE------------------------------------------------
                    Case 4, 5, 6 'MANDARIN COLLAR BACK SHAPE (bshp2.drw)
                        SymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                        '----------------------------------------------------------------------------------------------
                    Case 9 'TURTLENECK COLLAR BACK SHAPE (bshp9.drw)
                        SymbolName = "BTurtleNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 8, 11 'KNIT COLLAR BACK SHAPE (bshp11.drw)
                        SymbolName = "BKnitBand"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 16 'JEWEL BACK SHAPE
                        SymbolName = "BFittedHood"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "BJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 37 'SPORT MANDARIN BACK SHAPE
                        SymbolName = "BackSport"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 29 ' RIBBING COLLAR BACK SHAPE (bshp20.drw)
                        SymbolName = "BRibbing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 19, 20 ' SAILOR COLLAR BACK SHAPES (bshp26.drw)
                        SymbolName = "BSailor"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 28, 38 'JEWEL BACK SHAPE
                        SymbolName = "BJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------

                End Select
                '-----------------OPEN COLLAR-----------------------
                Select Case udtStyle.CollarStyle
                    ' In the open step, 37 joins the mandarin group as OpenBCollar, although the
                    ' closed step gave it BackSport. The hood again passes two symbols, hood and
                    ' jewel.
                    Case 1, 2, 7, 18, 21, 26, 27, 36, 41 'FLAT BACK SHAPE (bshp4.drw)
                        SymbolName = "OpenBFlatCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                        '-------------------------------2,4,5 MANDARIN BACK SHAPE------------------------------------------------
                    Case 4, 5, 6, 37 'OPEN MANDARIN COLLAR BACK SHAPE (bshp3.drw)
                        SymbolName = "OpenBCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                        '----------------------------------------------------------------------------------------------
                    Case 8, 9, 11 'OPEN KNIT COLLAR BACK SHAPE (bshp12.drw)
                        SymbolName = "OpenBKnitBand"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 16 'OPEN HOOD COLLAR BACK SHAPE (bshp30.drw)
                        SymbolName = "OpenBFittedHood"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "OpenBJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 29 ' OPEN RIBBING COLLAR BACK SHAPE (bshp50.drw)
                        SymbolName = "OpenBRibbing"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 19, 20 ' OPEN SAILOR COLLAR BACK SHAPES (bshp27.drw)
                        SymbolName = "OpenBSailor"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                    Case 28, 38 'JEWEL BACK SHAPE
                        SymbolName = "OpenBJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '------------------------------------------------------
                End Select

            End If
            'PantCrotch (at BottomCenter Back) (pantcrot.drw)
            SymbolName = "PantCrotch"
            ' PantCrotch closes every call, collared or not. GetMJumpsuitBackDrawing skips this
            ' routine for M1101-M, which places PantCrotch in its body step instead.
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            '------------------------------------------------------------------------------------------
        End With
    End Sub

    ''' <summary>
    ''' Adds one pocket symbol chosen from the pocket text. Both pant routines call it only when
    ''' that text is not No Pocket.
    ''' </summary>
    Private Sub GetPantsPocketBackDrawing()
        Dim dpP0 As Point2d
        Dim SymbolName As String

        With gsDrawBackCAD

            ' The text in udtStyleText.UPocket is matched as whole strings by Select Case. Patch,
            ' Accordian, Box and Cargo all map to LPatch, Gathered maps to LPouch, and text not
            ' listed adds nothing.
            Select Case udtStyleText.UPocket 'Front Pocket
                Case "Welt"
                    SymbolName = "LWelt"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Patch", "Accordian", "Box", "Cargo"
                    SymbolName = "LPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Pleated"
                    SymbolName = "LPleated"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "LChevron"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Bellows"
                    SymbolName = "LBellows"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Gathered"
                    SymbolName = "LPouch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tulip"
                    SymbolName = "LTulip"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Round"
                    SymbolName = "LRound"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Slant"
                    SymbolName = "LSlant"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tucked"
                    SymbolName = "LTucked"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Jeans Patch"
                    SymbolName = "LJeansPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Scalloped"
                    SymbolName = "LScalloped"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Pointed"
                    SymbolName = "LPointed"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Diamond"
                    SymbolName = "LDiamond"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tab"
                    SymbolName = "LTab"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Banded"
                    SymbolName = "LBanded"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Adds the leotard leg cut chosen by LeotardLegStyle, writing the module-level SymbolName and
    ''' dpP0. Values outside 1 to 4 add nothing.
    ''' </summary>
    Private Sub GetLeotardLegStyleBackDrawing()

        'Leg Cut
        Select Case udtStyle.LeotardLegStyle
            Case 1
                SymbolName = "HipCut"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 2
                SymbolName = "HighCut"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 3
                SymbolName = "ThighCut"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 4
                SymbolName = "LittleBoy"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

    End Sub

    '=== Hem Shape ===
    Private Sub GetHemShapeBackDrawing()
        Dim dpP0 As Point2d
        Dim SymbolName As String
        Dim iBSLength As Integer

        'Back Sideseam Length
        Select Case giGarmentType
            ' Shirts, giGarmentType 2, are always treated as the short class here. Every other
            ' type uses the midpoint test, recomputed here rather than taken from the caller's
            ' iBSLength. Changing that test in one routine alone can give a hem that does not
            ' match the body length.
            Case 2 ' Shirts
                iBSLength = 1
            Case Else
                If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then '{LONG}
                    iBSLength = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then '{KNEE} 
                    iBSLength = 2
                Else '{SHORT}
                    iBSLength = 1
                End If
        End Select
        ' HemShape 2 gives shirt-tail hems, and every other value, 0 included, gives a straight
        ' hem. Within each, HemlineSweep 1 or 2 picks the straight or flared variant, and any
        ' other sweep adds no hem. For example, HemShape 2 with sweep 2 at class 3 gives
        ' ShirtTailBackFlaredLong.
        Select Case udtStyle.HemShape
            Case 2 'Shirt Tail Hem 
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight Hemline
                        Select Case iBSLength
                            Case 3 'Long
                                SymbolName = "ShirtTailBackLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "ShirtTailBackKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'SHORT
                                SymbolName = "ShirtTailBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2 'FLARED HEMLINE
                        Select Case iBSLength
                            Case 3 'LONG LENGTH
                                SymbolName = "ShirtTailBackFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'KNEE LENGTH
                                SymbolName = "ShirtTailBackFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'SHORT
                                SymbolName = "ShirtTailBackFlared"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select
            ' Straight hems use Case Else for the short class, so class 1 and any value outside 2
            ' and 3 both get the Short symbol for the chosen sweep.
            Case Else 'Straight Hem 
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight Hemline
                        Select Case iBSLength
                            Case 3 'Long
                                SymbolName = "StraightHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "StraightHemKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'SHORT
                                SymbolName = "StraightHemShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2 'FLARED HEMLINE
                        Select Case iBSLength
                            Case 3 'LONG LENGTH
                                SymbolName = "FlaredHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'KNEE LENGTH
                                SymbolName = "FlaredHemKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'SHORT
                                SymbolName = "FlaredHemShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

        End Select 'Hem Shape
    End Sub

    ''' <summary>
    ''' Always adds an open back neckline plus LeotardBackCrotch. BNeckline 2, 3, 5 and 6 have their
    ''' own shapes, and any other value, boat included, gets FOpenBJewel. It writes the module-level
    ''' SymbolName and dpP0.
    ''' </summary>
    Private Sub GetLeotardBackNecklineDrawing()

        With gsDrawBackCAD
            Select Case udtStyle.BNeckline
                Case 2
                    SymbolName = "FOpenScoop"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "FOpenVNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 5
                    SymbolName = "FOpenCurvedVee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 6
                    SymbolName = "FOpenSquare"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            SymbolName = "LeotardBackCrotch"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End With
    End Sub

    Private Sub GetPantsBackHemlineDrawing()
        Dim SymbolName As String
        Dim dpP0 As Point2d
        Dim iPantLength As Integer

        ' The same length class as the pant routines: 1 short to 5 long. Only the regular, band
        ' and rolled-up hems read it.
        iPantLength = udtStyle.PantLenOption

        With gsDrawBackCAD
            ' PantsHemline 0 gives a plain hem per length, with capri and long picked by
            ' PantLegStyle. An unlisted leg style at those lengths adds nothing, and any
            ' PantsHemline above 3 adds no hem at all.
            Select Case udtStyle.PantsHemline
                Case 0 ' Regular
                    Select Case iPantLength
                        Case 1 '-----Shorts-----
                            SymbolName = "ShortsHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 '-----Bermuda-----
                            SymbolName = "BermudaHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 '-----Knee-----
                            SymbolName = "KneeHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'Capri
                            Select Case udtStyle.PantLegStyle
                                Case 2 ' Tapered
                                    SymbolName = "CapriHem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1 'Slim
                                    SymbolName = "SlimCapriHem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Flared
                                    SymbolName = "FlaredCapriHem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5 'Boot Cut
                                    SymbolName = "BootCutCapriHem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Straight
                                    SymbolName = "StraightCapriHem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 5 'Long
                            Select Case udtStyle.PantLegStyle
                                Case 2 ' Tapered
                                    SymbolName = "TaperedHemLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1 'Slim
                                    SymbolName = "SlimHemLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Flared
                                    SymbolName = "SlackFlaredHemLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5 'Boot Cut
                                    SymbolName = "BootCutHemLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Straight
                                    SymbolName = "StraightHemLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                ' Stirrups ignore the pant length and exist only for tapered (2) and slim (1)
                ' legs. Flared, straight and boot-cut legs add nothing under PantsHemline 1.
                Case 1 'Tapered Stirrups 
                    Select Case udtStyle.PantLegStyle
                        Case 2 ' Tapered
                            SymbolName = "TaperedStirrups"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 1 'Slim
                            SymbolName = "SlimStirrups"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Band hems exist for every length up to capri, but at length 5 only a straight
                ' leg, PantLegStyle 4, gets StraightBand.
                Case 2 ' Band
                    Select Case iPantLength
                        Case 1 '-----Shorts-----
                            SymbolName = "BandShorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 '-----Bermuda-----
                            SymbolName = "BandBermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 '-----Knee-----
                            SymbolName = "BandKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'Capri
                            SymbolName = "BandCapri"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 5 'Long
                            Select Case udtStyle.PantLegStyle
                                Case 4 ' Straight
                                    SymbolName = "StraightBand"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                ' Rolled-up cuffs pair with the pant routines' PantsHemline 3 branch, which
                ' dropped the plain leg symbols. Here lengths 1 to 4 each get a cuff symbol, and
                ' length 5 needs a listed leg style.
                Case 3 ' Rolled Up
                    Select Case iPantLength
                        Case 1 '-----Shorts-----
                            SymbolName = "CuffsShorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 '-----Bermuda-----
                            SymbolName = "CuffsBermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 '-----Knee-----
                            SymbolName = "CuffsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'Capri
                            SymbolName = "CuffsCapri"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 5 'Cuffed Long Length
                            Select Case udtStyle.PantLegStyle
                                Case 2 ' Tapered
                                    SymbolName = "TaperedCuffs"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1 'Slim
                                    SymbolName = "SlimCuffs"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Flared
                                    SymbolName = "FlaredCuffs"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5 'Boot Cut
                                    SymbolName = "BootCutCuffs"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Straight
                                    SymbolName = "StraightCuffs"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Adds back waist darts for the pant styles that call it, writing the module-level SymbolName
    ''' and dpP0.
    ''' </summary>
    Private Sub GetPantBackDarts()
        Dim iPantLength As Integer

        iPantLength = udtStyle.PantLenOption
        '---Darts---
        If udtSetting.SsDrop > 0 Then
            ' A positive SsDrop selects the hip-level dart set; zero or less selects the waist
            ' set. NumBWaistDarts 1 to 3 picks a single symbol whose name carries the count, for
            ' example 2 gives HipWaistDart2 alone, unlike the bodice routines' torso darts that
            ' list every pair. Any other count adds none.
            Select Case udtStyle.NumBWaistDarts
                Case 1
                    SymbolName = "HipWaistDart1"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "HipWaistDart2"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "HipWaistDart3"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else
            ' The waist set follows the same count rule, for example NumBWaistDarts 3 with SsDrop
            ' 0 gives WaistDart3 alone.
            Select Case udtStyle.NumBWaistDarts
                Case 1
                    SymbolName = "WaistDart1"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "WaistDart2"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "WaistDart3"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

    End Sub

End Module
