' Builds the women's blouse and dress bodice patterns on the CAD1 drawing by dispatching on the
' selected style name. Each draw routine resets the body-side globals, clears CAD1 and makes it
' the active drawing, and calls the front, back and skirt routines chosen for the style. It then
' adds optional layers in a fixed order: sloper arm drop, symbol blocks for print, full-screen or
' save, sleeve, collar and pocket. Shared state lives in module-level and imported globals such as
' udtStyle, udtSetting and giComponentFlag, and the dpP0 field carries the offset passed to
' SeparatePieces.
Imports cyneRia.modStructures
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports CadEngine.Net
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports cyneRia.modGarmentFeatures
Imports cyneRia.modHemlineTreatments
Imports cyneRia.modMarkings
Imports cyneRia.modShirtStyles
Imports cyneRia.modSkirtStyles
Imports cyneRia.modSkirtsFlared
Imports cyneRia.modSleeveStyles
Imports DevExpress.XtraRichEdit.Layout
Imports cyneRia.modWander
Imports cyneRia.modLiningPattern
Imports DevExpress.XtraPrinting.Shape.Native
Imports DevExpress.XtraRichEdit.Utils
Imports cyneRia.modAAConvert
Imports cyneRia.modAppSettings
Imports cyneRia.modCADRoutines
Imports cyneRia.modContralArrays
Imports cyneRia.modDialogs
Imports cyneRia.modDrawingRoutines
Imports cyneRia.modGlobals
Imports cyneRia.modRoundDresses
Imports cyneRia.modSloperStyles

Partial Module modPatternsWomen
    ''' <summary>
    ''' Offset reused by DrawDressBodice for every SeparatePieces call; X is zeroed each time and
    ''' only Y differs between styles.
    ''' </summary>
    Dim dpP0 As Point2d

#Region "Draw Routines"

    ''' <summary>
    ''' Draws a blouse: body pieces by style name, then hemline treatment, straps, sloper, blocks,
    ''' sleeve, collar and pocket. A style name not listed, or T1109-W, leaves the body empty, but
    ''' the later steps still run.
    ''' </summary>
    Friend Sub DrawBlouse()
        ' Both body-side indexes start at zero so the style routines begin from a known state.
        giFBodySide = 0

        giBBodySide = 0

        ' CAD1 becomes the target before clearing, so every later routine draws on a fresh CAD1.
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        Select Case (udtStyle.StyleName)
            Case "T1100-W"
                T1100Front()
                T1100Back()
            Case "T1101-W"
                T1101Front()
                T1101Back()
            Case "T1102-W"
                T1102Front()
            Case "T1103-W"
                T1103Front()
                T1100Back()
            Case "T1104-W"
                DressArmscyePrincessFront()
                DressArmscyePrincessBack()
            Case "T1105-W"
                SlipNeckHalterFront()
                HalterSheathBack()
            Case "T1106-W"
                SheathYokedDolmanFront()
                SheathYokedDolmanBack()
            Case "T1107-W"
                SheathTwistTopFront()
                SheathBack()
            Case "T1108-W"
                T1108Front()
                T1108Back()
            Case "T1109-W"
            Case "T1110-W"
                SheathDolmanFront()
                SheathDolmanBack()
            Case "T1111-W"
                SheathCowlFront()
                SheathBack()
            Case "T1113-W"
                SheathFront()
                SheathBack()
        End Select

        ' Any positive treatment code enables this step, but the routine is chosen by the
        ' treatment's text name, so a code whose text is not listed draws nothing.
        If _
            udtStyle.HemlineTreatment > 0 Then

            ' Ruffle length is the front plus back hemline as held after the body pieces are
            ' drawn, e.g. 30 + 28 gives 58.
            gdRuffleLength = gdFHemline + gdBHemline
            Select Case (udtStyleText.HemlineTreatment)
                Case "Ruffle"
                    StraightRuffles()
                Case "Flounce"
                    CircularRuffles(udtSetting.RuffleWidth)
                Case "Graduated"
                    OffsetFlounceHemline()
                Case "Scallops"
                    ScallopedTemplate()
                Case "Points"
                    PointedTemplate()
                Case "Godets"
                    ' Only godet styles 1 to 3 draw a godet; other values add nothing.
                    Select Case (udtStyle.GodetStyle)
                        Case 1
                            TriangleGodet()
                        Case 2
                            SemiCircleGodet()
                        Case 3
                            CircularGodet()
                    End Select
                Case "Handkerchief"
                    HandkerchiefFlounce((udtSetting.RuffleWidth))
                Case "Ribbing"
                    RibbingHem()
                Case "Pleats"
                    KnifePleatedHem(((udtSetting.RuffleWidth)))
            End Select
        End If

        Select Case _
            (udtStyle.FNeckline)
            ' These neckline codes force strap style 2 on udtStyle itself, so the change persists
            ' beyond this draw.
            Case 13, 22, 23
                udtStyle.StrapStyle = 2
                StraightStraps()
        End Select

        If _
            udtGlobal.ShowSloper Then
            GetSloperArmDrop()
        End If

        ' Blocks are built only for printing, full-screen or saving; with more than one symbol
        ' definition they are then spread apart via NonOverlapSymbols.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or _
            gsFormFlag = "frmSave" Then

            CreateBlocks(gActiveCAD)
            Dim i As Long = gActiveCAD.GetSymbolDefinitionCount()
            If i > 1 Then gActiveCAD.NonOverlapSymbols(1)
        End If

        Select Case udtStyle.SleeveStyle
            ' These sleeve codes skip DrawSleeve; every other value, including 0, draws a sleeve.
            Case -1, 22, 23, 27, 49
            Case Else
                DrawSleeve()
        End Select

        DrawCollar()
        DrawPocket()

        ' Reassigned so callers find CAD1 active whatever the called routines left in gActiveCAD.
        gActiveCAD = CAD1

    End Sub

    ''' <summary>
    ''' Draws a dress: bodice and, for some styles, skirt pieces by style name, then sloper, blocks,
    ''' sleeve, collar for listed styles, and pocket. Unlike DrawBlouse it runs no hemline treatment
    ''' or strap step; D1105-W and unlisted names draw no body.
    ''' </summary>
    Friend Sub DrawDressBodice()
        giFBodySide = 0
        giBBodySide = 0
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        Select Case (udtStyle.StyleName)
            Case "D1100-W"
                ' Component flag is 1 while bodice pieces draw and 5 while skirt pieces draw, then
                ' set back to 1.
                giComponentFlag = 1
                DressFront()
                DressBack()
                giComponentFlag = 5
                ALineSkirtFront()
                ALineSkirtBack()
                giComponentFlag = 1
                dpP0.X = 0
                ' Skirt pieces shift down by the finished length plus 5, e.g. FinLength 40 gives Y
                ' = -45.
                dpP0.Y = -(udtSetting.FinLength + 5)
                SeparatePieces(108, dpP0)
                SeparatePieces(112, dpP0)
            Case "D1101-W"
                TieTopSheathFront()
            Case "D1102-W"
                ShirredNeckHalterFront()
            Case "D1103-W"
                Select Case _
                udtStyle.ULength
                    Case 0
                        StraplessSheathFront()
                    Case Else
                        DressStraplessFront()
                        giComponentFlag = 5
                        Select Case _
                    udtStyle.ULength
                            ' ULength 3 uses a fixed downward shift of 5 and separates four piece
                            ' ids instead of two.
                            Case 3
                                EmpireSheathPrincessSkirtFront()
                                dpP0.X = 0
                                dpP0.Y = -5
                                SeparatePieces(108, dpP0)
                                SeparatePieces(112, dpP0)
                                SeparatePieces(109, dpP0)
                                SeparatePieces(113, dpP0)
                            Case Else
                                If _
                                udtStyle.HemlineSweep = 2 Then
                                    If _
                                    udtStyle.NumGores = 2 Then
                                        FlaredTenGoredSkirtFront()
                                        FlaredTenGoredSkirtBack()
                                    Else
                                        FlaredGoredSkirtFront()
                                        FlaredGoredSkirtBack()
                                    End If
                                Else
                                    If _
                                   udtStyle.NumGores = 2 Then
                                        StraightTenGoredSkirtFront()
                                        StraightTenGoredSkirtBack()
                                    Else
                                        StraightGoredSkirtFront()
                                        StraightGoredSkirtBack()
                                    End If
                                End If
                                dpP0.X = 0
                                dpP0.Y = -(udtSetting.FinLength + 5)
                                SeparatePieces(108, dpP0)
                                SeparatePieces(112, dpP0)
                                SeparatePieces(109, dpP0)
                                SeparatePieces(113, dpP0)
                        End Select
                        giComponentFlag = 1
                End Select
            Case "D1104-W"
                SheathFront()
                SheathBack()
            Case "D1105-W"
            Case "D1106-W"
                DressFront()
                DressBack()
                giComponentFlag = 5
                EmpireSheathSkirtFront()
                ' Here the flag returns to 1 before SeparatePieces, and the shift is a fixed 5
                ' rather than length based.
                giComponentFlag = 1
                dpP0.X = 0
                dpP0.Y = -5
                SeparatePieces(108, dpP0)
                SeparatePieces(112, dpP0)
            Case "D1107-W"
                SheathDolmanFront()
                SheathDolmanBack()
            Case "D1108-W"
                ScarfWrapSheath()
            Case "D1109-W"
                SheathD1109Front()
        End Select

        If _
            udtGlobal.ShowSloper Then GetSloperArmDrop()
        Select Case (udtStyleText.LStyle)
            Case "Circle", "Knife Pleats", "Handkerchief"
            Case Else
        End Select

        ' Same block step as DrawBlouse, run after the sloper step and before the sleeve.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or _
            gsFormFlag = "frmSave" Then
            CreateBlocks(gActiveCAD)
            Dim i As Long = gActiveCAD.GetSymbolDefinitionCount()
            If i > 1 Then gActiveCAD.NonOverlapSymbols(1)
        End If

        Select Case udtStyle.SleeveStyle
            Case -1, 22, 23, 27, 49
                'do nothing
            Case Else
                DrawSleeve()
        End Select

        ' Only these styles get a collar; the others skip DrawCollar, while DrawPocket always
        ' runs.
        Select Case (udtStyle.StyleName)
            Case "D1102-W", "D1105-W", "D1107-W", "D1108-W", "D1109-W"
                'added D1102 for collar
                DrawCollar()
        End Select

        DrawPocket()

        gActiveCAD = CAD1
    End Sub

#End Region
End Module
