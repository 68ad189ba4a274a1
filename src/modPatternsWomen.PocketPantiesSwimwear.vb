' Draws pattern pieces for pockets, panties and swimwear onto CAD drawing surfaces. It picks which
' piece routines to call from the chosen style text and style values. Each entry point first sets
' gActiveCAD before any piece routine runs. That surface is either the shared CAD1 when the form
' flag is print, full screen or save, or the section's own surface, which is cleared first. Pocket
' drawing runs twice, upper then lower, passing 1 or 2 to the flap routines, and then points
' gActiveCAD back at CAD1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module modPatternsWomen

    Friend Sub DrawPocket()

        ' Fixed scale handed to NonOverlapSymbols for both the upper and the lower pocket surface.
        Dim cdScale As Double = 1.0

        ' In print, full screen or save mode, CADUPocket is repointed at CAD1 and nothing is
        ' cleared. Otherwise the upper pocket's own surface is wiped before it is redrawn.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CADUPocket = CAD1
            gActiveCAD = CADUPocket
        Else
            gActiveCAD = CADUPocket
            gActiveCAD.ClearDrawing()
        End If

        '********** DRAW U POCKET
        Select Case udtStyleText.UPocket
            ' A pocket name with no matching case, such as "No Pocket", draws no pocket piece.
            Case "Welt" : AppliedWeltPocket()
            Case "Patch" : PatchPocket()
            Case "Pleated" : PleatedPocket()
            Case "Chevron" : ChevronPocket()
            Case "Bellows" : BellowsPocket()
            Case "Gathered Band" : GatheredBandPocket()
            Case "Tulip" : TulipPocket()
            Case "Front Hip" : FrontHipPocket()
            Case "Round" : RoundPocket()
            Case "Slant" : SlantPocket()
            Case "Tucked" : TuckedPocket()
            Case "Accordian" : AccordianPocket()
            Case "Jeans Patch" : JeansPatchPocket()
            Case "Scalloped" : ScallopedPocket()
            Case "Cargo" : CargoPocket()
            Case "Box" : BoxPocket()
            Case "Banded" : BandedPocket()
            Case "Pointed" : PointedPocket()
            Case "Diamond" : DiamondPocket()
            Case "Tab" : TabPocket()
        End Select

        ' The flap is chosen independently of the pocket, so a flap is still drawn when UPocket is
        ' "No Pocket". The argument 1 marks the upper position; the lower section passes 2.
        Select Case udtStyleText.UFlap
            Case "Rectangle" : RectangleFlap(1)
            Case "Triangle" : TriangleFlap(1)
            Case "Chevron" : ChevronFlap(1)
            Case "Pleated" : PleatedFlap(1)
            Case "Tucked" : TuckedFlap(1)
            Case "Round" : RoundFlap(1)
            Case "Bellows" : BellowsFlap(1)
            Case "Tulip" : TulipFlap(1)
            Case "Slant" : SlantFlap(1)
            Case "Scalloped" : ScallopedFlap(1)
            Case "Pointed" : PointedFlap(1)
            Case "Diamond" : DiamondFlap(1)
            Case "Tab" : TabFlap(1)
        End Select

        ' For the upper pocket, block creation, symbol layout and zoom happen only in release
        ' mode. The lower pocket's block step below runs in every mode.
        If gbReleaseMode = True Then
            If udtStyleText.UPocket <> "No Pocket" Then
                CreateBlocks(gActiveCAD)

                ' Symbol layout is skipped when nothing was drawn.
                If Not gActiveCAD.IsDrawingEmpty Then
                    gActiveCAD.NonOverlapSymbols(cdScale)
                End If
            End If
            gActiveCAD.ZoomAllTool()
        End If

        ' The lower surface stays hidden while it is reassigned and redrawn, and is shown again at
        ' the end.
        CADLPocket.Visible = False
        '********** DRAW L POCKET

        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            ' In print modes CADLPocket also becomes CAD1, so the upper and lower pockets land on
            ' the same drawing.
            CADLPocket = CAD1
            gActiveCAD = CADLPocket
        Else
            gActiveCAD = CADLPocket
            gActiveCAD.ClearDrawing()
        End If

        Select Case udtStyleText.LPocket
            Case "Patch" : PatchPocket()
            Case "Zip Pouch" : ZipPouchPocket()
            Case "Welt" : WeltPocket()
            Case "Inseam" : InseamPocket()
            Case "Control Inseam" : ControlPocketBag()
            ' Trouser, Western, Scoop and Jeans all share one pocket bag routine.
            Case "Trouser" : JeansPocketBag()
            Case "Western" : JeansPocketBag()
            Case "Scoop" : JeansPocketBag()
            Case "Slash" : SlashPocket()
            Case "Jeans" : JeansPocketBag()

        End Select

        Select Case udtStyleText.LFlap

            Case "Rectangle" : RectangleFlap(2)
            Case "Triangle" : TriangleFlap(2)
            Case "Chevron" : ChevronFlap(2)
            Case "Pleated" : PleatedFlap(2)
            Case "Tucked" : TuckedFlap(2)
            Case "Round" : RoundFlap(2)
            Case "Bellows" : BellowsFlap(2)
            Case "Tulip" : TulipFlap(2)
            Case "Slant" : SlantFlap(2)
            Case "Scalloped" : ScallopedFlap(2)
            Case "Pointed" : PointedFlap(2)
            Case "Diamond" : DiamondFlap(2)
            Case "Tab" : TabFlap(2)
        End Select

        ' Blocks are built only when a lower pocket style is chosen; an empty drawing skips symbol
        ' layout.
        If udtStyleText.LPocket <> "No Pocket" Then
            CreateBlocks(gActiveCAD)
            If Not gActiveCAD.IsDrawingEmpty Then
                gActiveCAD.NonOverlapSymbols(cdScale)
            End If
        End If

        ' Both pocket surfaces are zoomed to fit before gActiveCAD is reset to CAD1, so later
        ' drawing targets the main surface.
        CADUPocket.ZoomAllTool()
        CADLPocket.ZoomAllTool()

        gActiveCAD = CAD1
        gActiveCAD.ZoomAllTool()

        ' Both surfaces are shown even when one of them holds nothing.
        CADUPocket.Visible = True
        CADLPocket.Visible = True

    End Sub

    Friend Sub DrawPanties()

        Try
            ' Panties use the CADSleeve surface, or CAD1 in print, full screen or save mode.
            If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
                CADSleeve = CAD1
                gActiveCAD = CADSleeve
            Else
                gActiveCAD = CADSleeve
                CADSleeve.ClearDrawing()
            End If

            ' The indent is reset to 0 for panties, whereas the plain swimsuit sets it to 1.
            gdCbIndent = 0

            Select Case udtStyleText.PantyStyle
                Case "Briefs", "Hip Huggers", "Bikinis"
                    ' LDarts of 1 or 2 selects the princess-seamed front; any other value,
                    ' including 0, selects the plain front.
                    Select Case udtStyle.LDarts
                        Case Is = 1, 2
                            PrincessPantiesFront()
                        Case Else
                            PantiesFront()
                    End Select
                Case "Thong"
                    ThongFront()
                Case "String Bikini"
                    StringBikiniPanties()
                Case "Waist Brief"
                    WaistHeightPanties()
                Case "Bloomers"
                    Bloomers()
                Case "Tap Pants"
                    ' Tap Pants is the only panty style here that draws a back piece as well as a
                    ' front.
                    TapPantsFront()
                    TapPantsBack()
            End Select

        Catch ex As Exception
            ' Any error is reported with this method's name, and drawing stops at the failing
            ' step.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try

    End Sub

    Friend Sub DrawSwimwear()

        Dim strStyleName As String

        Try
            ' Swimwear always draws on CAD1, cleared first, whatever the form flag.
            gActiveCAD = CAD1
            gActiveCAD.ClearDrawing()

            '********** SWIM STRAP STYLE
            udtStyle.StrapStyle = 1   'NORMAL STRAP

            '********** SWIM TOP
            strStyleName = udtStyle.StyleName
            ' Only the three listed style names draw a top; any other name skips straight to the
            ' panty step.
            Select Case strStyleName
                Case "W1100-W"  'Swimsuit 
                    gdCbIndent = 1
                    KnitSheathFront()
                    KnitSheathBack()
                Case "W1101-W"  'Swimsuit halter
                    SwimsuitHalterFront()
                    SwimsuitHalterBack()
                    HalterTie()

                    '********** SWIM BOTTOM STYLE
                    giComponentFlag = eComponents.Skirt
                    ' A bottom skirt is drawn only for the halter style W1101-W, under the Skirt
                    ' component flag.
                    Select Case udtStyleText.LStyle
                        Case "Midriff"  'Hand drawn Tankini top
                            TankiniMidriffSkirtFront()
                            TankiniMidriffSkirtBack()
                        Case "Classic"         'hand drawn Halter Top

                            Select Case udtStyle.HemlineSweep
                                ' A HemlineSweep of 2 gives a flared skirt; every other value
                                ' gives a straight one.
                                Case Is = 2
                                    PMVFlaredSkirtFront()
                                    PMVFlaredSkirtBack()
                                Case Else
                                    PMVStraightSkirtFront()
                                    PMVStraightSkirtBack()
                            End Select

                        Case "Gathered"  'hand drawn halter top
                            PMVStraightGatheredSkirt()
                        Case "Slash Waist"  'hand drawn halter top
                            SlashWaistSkirt()
                    End Select

                    '********** SWIM STYLE
                Case "W1102-W"  'String bikini
                    StringBikini()
            End Select

            '********** PANTIES
            giComponentFlag = eComponents.Skirt
            strStyleName = udtStyle.StyleName
            ' Panty pieces are added only for W1101-W and W1102-W, so W1100-W gets none. An
            ' unmatched panty style falls through to the plain or princess front, chosen by LDarts
            ' as in DrawPanties.
            Select Case strStyleName
                Case "W1101-W", "W1102-W" 'halter one piece, string bikini
                    Select Case udtStyleText.PantyStyle
                        Case "Thong"    'panties only
                            ThongFront()
                        Case "Shorty"
                            ' Shorty draws both a front and a back brief piece.
                            Briefs()
                            BriefsBack()
                        Case "String Bikini"
                            StringBikiniPanties()
                        Case Else
                            Select Case udtStyle.LDarts
                                Case Is = 1, 2
                                    PrincessPantiesFront()
                                Case Else
                                    PantiesFront()
                            End Select
                    End Select
            End Select

            ' The component flag is switched to Sloper before the optional sloper is drawn.
            giComponentFlag = eComponents.Sloper

            If udtGlobal.ShowSloper = True Then
                SloperLeotardFront()
            End If

            ' The main surface is zoomed to fit everything drawn above.
            gActiveCAD.ZoomAllTool()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try

    End Sub

End Module
