''' <summary>
''' Builds the children's and infant pattern drawings from the current style records. Each Draw
''' routine points gActiveCAD at the main canvas CAD1 and clears it, then picks piece routines from
''' udtStyle.StyleName and the numeric and text fields of udtStyle and udtStyleText. Afterwards it
''' adds hem treatments, waistbands, sloper overlays, sleeves, collars, facings and pockets. The
''' routines pass nothing as arguments and share globals instead: gActiveCAD chooses the canvas that
''' drawing calls use, giComponentFlag is set to 5 while skirt or panty pieces are drawn and then
''' back to 1, and the side indices are reset to 0. When gsFormFlag names the print, full-screen or
''' save form, symbol blocks are built and spread apart, and the sleeve and facing routines draw
''' onto CAD1 instead of their own canvases.
''' </summary>
Module modPatternsChildren
    ''' <summary>
    ''' Offset passed to SeparatePieces in DrawCDressBodice. Its X and Y are both assigned just
    ''' before each group of SeparatePieces calls, so nothing left over from an earlier dress style
    ''' carries into the next.
    ''' </summary>
    Dim dpP0 As Point2d = New Point2d()

    ''' <summary>
    ''' Draws a children's top in a fixed order: body pieces chosen by style name, then the hem
    ''' treatment, straps for certain necklines, the optional sloper, symbol blocks for output
    ''' forms, the sleeve, the collar, a facing for T1103-C only, and pockets. The hem step reads
    ''' hemline lengths that the body routines leave in gdFHemline and gdBHemline, so it has to
    ''' follow them.
    ''' </summary>
    Friend Sub DrawCBlouse()


        ' Both side indices start at 0 before any piece is drawn, so a value left by an earlier
        ' drawing does not carry into this garment.
        giFBodySide = 0
        giBBodySide = 0
        ' gActiveCAD is pointed at CAD1 before the clear, so both the clear and every piece
        ' routine below act on the main canvas, even if an earlier sleeve or collar call left
        ' another canvas active.
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        ' Unmatched names, and T1109-C, which has an empty branch, draw no body pieces. The hem,
        ' strap, sleeve, collar and pocket steps below still run for them.
        Select Case udtStyle.StyleName
            Case "T1100-C" : SheathFront() : SheathBack()
            Case "T1101-C" : T1101Front() : T1101Back()
            Case "T1102-C" : T1102Front()
            ' Front and back are chosen independently. For example, FDarts 8 with BDarts 2 gives
            ' BlouseShoulderPrincessFront with T1100Back, and FDarts 4 with BDarts 5 gives
            ' T1103Front with BlouseShoulderPrincessBack.
            Case "T1103-C"
                Select Case udtStyle.FDarts
                    Case 8 : BlouseShoulderPrincessFront()
                    Case Else : T1103Front()
                End Select
                Select Case udtStyle.BDarts
                    Case 5 : BlouseShoulderPrincessBack()
                    Case Else : T1100Back()
                End Select
            Case "T1104-C" : ChildrenClassicVestFront()
            Case "T1105-C" : SlipNeckHalterFront() : HalterSheathBack()
            Case "T1106-C" : SheathYokedDolmanFront() : SheathYokedDolmanBack()
            Case "T1107-C" : SheathTwistTopFront()
            Case "T1108-C" : T1108Front() : T1108Back()
            Case "T1109-C"
            Case "T1110-C" : SheathDolmanFront() : SheathDolmanBack()
            Case "T1111-C" : KnitSheathFront() : KnitSheathBack()
            Case "T1112-C" : KnitSheathFront() : KnitSheathBack()
        End Select

        ' Total ruffle length is the sum of the front and back hemline lengths left by the body
        ' routines. For example, 14 and 15 give 29. The ruffle and flounce routines below are
        ' called after it is set.
        gdRuffleLength = gdFHemline + gdBHemline
        ' The hem treatment is chosen by its text name. Godets are chosen further by GodetStyle,
        ' and a GodetStyle other than 1, 2 or 3 adds nothing. Flounce, handkerchief and pleated
        ' hems all receive udtSetting.RuffleWidth as their width argument.
        Select Case udtStyleText.HemlineTreatment
            Case "Ruffle" : StraightRuffles()
            Case "Flounce" : CircularRuffles(udtSetting.RuffleWidth)
            Case "Graduated" : OffsetFlounceHemline()
            Case "Scallops" : ScallopedTemplate()
            Case "Points" : PointedTemplate()
            Case "Godets"
                Select Case udtStyle.GodetStyle
                    Case 1 : TriangleGodet()
                    Case 2 : SemiCircleGodet()
                    Case 3 : CircularGodet()
                End Select
            Case "Handkerchief" : HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case "Ribbing" : RibbingHem()
            Case "Pleats" : KnifePleatedHem(udtSetting.RuffleWidth)
        End Select

        ' Front necklines 13, 22 and 23 write StrapStyle 2 back into udtStyle before
        ' StraightStraps runs. The change stays in the style record after this routine returns.
        Select Case udtStyle.FNeckline
            Case 13, 22, 23
                udtStyle.StrapStyle = 2
                StraightStraps()
        End Select

        ' Sloper overlay is added only when the global ShowSloper option is on.
        If udtGlobal.ShowSloper Then
            GetSloperArmDrop()
        End If

        ' Only the print, full-screen and save forms group the drawn pieces into symbol blocks.
        ' NonOverlapSymbols is called only when more than one symbol definition exists, so a
        ' single block is left where it is. The sleeve, collar and pockets are drawn after this
        ' step.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CreateBlocks(gActiveCAD)
            Dim zlSymbols As Long = gActiveCAD.GetSymbolDefinitionCount()
            If zlSymbols > 1 Then
                gActiveCAD.NonOverlapSymbols(1)
            End If
        End If
        ' Sleeve codes -1, 22, 23, 27 and 49 skip DrawCSleeve. Every other code calls it,
        ' including 0, which in DrawCSleeve can add an armhole facing instead of a sleeve.
        Select Case udtStyle.SleeveStyle
            Case Is = -1, 22, 23, 27, 49
            Case Else : DrawCSleeve()
        End Select
        DrawCollar()

        ' Of the top styles, only T1103-C gets a separate neckline facing from this routine.
        Select Case udtStyle.StyleName
            Case "T1103-C" : DrawCFacing()
        End Select
        DrawPocket()
        ' Puts the main canvas back as active for the caller, whatever the collar or pocket
        ' routines left in gActiveCAD.
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws a children's dress in the same overall order as DrawCBlouse, but with no hem-treatment
    ''' step. Several styles combine a bodice with a skirt. The skirt routines run while
    ''' giComponentFlag is 5, and SeparatePieces then moves the numbered pieces 108, 112, 109 and
    ''' 113 by the offset held in dpP0.
    ''' </summary>
    Friend Sub DrawCDressBodice()


        giFBodySide = 0
        giBBodySide = 0
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        Select Case udtStyle.StyleName
            Case "D1100-C"
                ' D1100-C draws its bodice front and back with flag 1 and its flared skirt with
                ' flag 5, then restores 1 before the pieces are separated.
                giComponentFlag = 1
                DressFront() : DressBack()
                giComponentFlag = 5
                WaistLengthSkirtFlared()
                giComponentFlag = 1
                ' Skirt pieces are moved straight down by the finished length plus 5. For example,
                ' a FinLength of 20 gives an offset of (0, -25).
                dpP0.X = 0 : dpP0.Y = (-(udtSetting.FinLength + 5))
                SeparatePieces(108, dpP0)
                SeparatePieces(112, dpP0)
            Case "D1101-C"
                TieTopSheathFront()
            Case "D1102-C" 'halter , draped bib
                ShirredNeckHalterFront()
            ' ULength 0 draws only the strapless sheath front. Any other ULength draws a strapless
            ' bodice front, then a skirt under flag 5: ULength 3 gives the empire princess skirt,
            ' and other lengths give gored skirts chosen by HemlineSweep and NumGores. For
            ' example, ULength 1, HemlineSweep 2 and NumGores 3 give FlaredGoredSkirtFront and
            ' FlaredGoredSkirtBack.
            Case "D1103-C"
                Select Case udtStyle.ULength
                    Case 0 : StraplessSheathFront()
                    Case Else : DressStraplessFront()
                        giComponentFlag = 5
                        Select Case udtStyle.ULength
                            Case 3 : EmpireSheathPrincessSkirtFront()
                                ' The empire skirt uses a fixed downward shift of 5 rather than
                                ' one based on FinLength. Four piece numbers are moved, compared
                                ' with two for D1100-C.
                                dpP0.X = 0 : dpP0.Y = -5
                                SeparatePieces(108, dpP0)
                                SeparatePieces(112, dpP0)
                                SeparatePieces(109, dpP0)
                                SeparatePieces(113, dpP0)
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 2
                                        Select Case udtStyle.NumGores
                                            Case 2 : FlaredTenGoredSkirtFront() : FlaredTenGoredSkirtBack()
                                            Case Else : FlaredGoredSkirtFront() : FlaredGoredSkirtBack()
                                        End Select
                                    Case Else
                                        Select Case udtStyle.NumGores
                                            Case 2 : StraightTenGoredSkirtFront() : StraightTenGoredSkirtBack()
                                            Case Else : StraightGoredSkirtFront() : StraightGoredSkirtBack()
                                        End Select
                                End Select
                                ' Gored skirts are moved down by FinLength plus 5. For example,
                                ' FinLength 18 gives (0, -23), applied to pieces 108, 112, 109 and
                                ' 113 in turn.
                                dpP0.X = 0 : dpP0.Y = (-(udtSetting.FinLength + 5))
                                SeparatePieces(108, dpP0)
                                SeparatePieces(112, dpP0)
                                SeparatePieces(109, dpP0)
                                SeparatePieces(113, dpP0)
                        End Select
                        ' Flag goes back to 1 so the sleeve, collar and pocket steps that follow
                        ' run with the bodice setting.
                        giComponentFlag = 1
                End Select
            ' D1104-C calls the sheath routines through their module name. D1105-C has an empty
            ' branch and draws no body pieces.
            Case "D1104-C" : modSheathStyles.SheathFront() : modSheathStyles.SheathBack()
            Case "D1105-C"
            Case "D1106-C"
                ' D1106-C draws the bodice with the flag left from earlier calls, then the empire
                ' skirt front under flag 5, and moves pieces 108 and 112 down by a fixed 5.
                DressFront() : DressBack()
                giComponentFlag = 5
                EmpireSheathSkirtFront()
                giComponentFlag = 1
                dpP0.X = 0 : dpP0.Y = -5
                SeparatePieces(108, dpP0)
                SeparatePieces(112, dpP0)
            Case "D1107-C" : SheathDolmanFront() : SheathDolmanBack()
            Case "D1108-C" : ScarfWrapSheath()
            Case "D1109-C" : SheathD1109Front()
            Case "D1110-C"
                ' D1110-C sets the flag to 1 explicitly before the bodice. For lengths other than
                ' 3, SeparatePieces(108) runs between the front and back skirt calls. The back is
                ' then moved with X set to -20 and the same Y. For example, FinLength 18 gives (0,
                ' -23) for piece 108 and (-20, -23) for piece 112.
                giComponentFlag = 1
                DressFront() : DressBack()
                giComponentFlag = 5
                Select Case udtStyle.ULength
                    Case 3 : EmpireSkirtGatheredFront()
                        dpP0.X = 0 : dpP0.Y = -5
                        SeparatePieces(108, dpP0)
                        SeparatePieces(112, dpP0)
                    Case Else : StraightGatheredSkirtFront()
                        dpP0.X = 0 : dpP0.Y = (-(udtSetting.FinLength + 5))
                        SeparatePieces(108, dpP0)
                        StraightGatheredSkirtBack()
                        dpP0.X = -20 : dpP0.Y = (-(udtSetting.FinLength + 5))
                        SeparatePieces(112, dpP0)
                End Select
                giComponentFlag = 1
        End Select

        If udtGlobal.ShowSloper Then
            GetSloperArmDrop()
        End If

        Select Case udtStyleText.LStyle
            Case "Circle", "Knife Pleats", "Handkerchief"
        End Select

        ' Symbol blocks are built for the print, full-screen and save forms only, and they are
        ' spread apart only when more than one definition exists.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CreateBlocks(gActiveCAD)
            Dim zlSymbols As Long = gActiveCAD.GetSymbolDefinitionCount()
            If zlSymbols > 1 Then
                gActiveCAD.NonOverlapSymbols(1)
            End If
        End If
        ' Dresses skip the sleeve call for the same codes as tops: -1, 22, 23, 27 and 49.
        Select Case udtStyle.SleeveStyle
            Case Is = -1, 22, 23, 27, 49
            Case Else : DrawCSleeve()
        End Select
        ' These five dress styles get no DrawCollar call. All other names, including unmatched
        ' ones, get one.
        Select Case udtStyle.StyleName
            Case "D1102-C", "D1105-C", "D1107-C", "D1108-C", "D1109-C"
            Case Else : DrawCollar()
        End Select
        DrawPocket()
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws a children's jacket. Unlike the other routines, it clears CAD1 before resetting the
    ''' side indices, but neither step draws anything, so the order has no effect. Body pieces come
    ''' from two style families, peplum and sheath, with front and back chosen from the dart codes.
    ''' </summary>
    Friend Sub DrawCJacket()

        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        giFBodySide = 0
        giBBodySide = 0

        Select Case udtStyle.StyleName
            Case "J1100-C"
                ' Peplum fronts by FDarts. FDarts values missing from this list, such as 3, 10 or
                ' 12, draw no front piece, but a back piece is still chosen below.
                Select Case udtStyle.FDarts
                    Case 0 : PeplumNoDartsFront()
                    Case 1, 2 : PeplumFront()
                    Case 4, 5, 6, 7 : PeplumFrontDarts()
                    Case 8 : PeplumShoulderPrincessFront()
                    Case 9 : PeplumArmscyePrincessFront()
                    Case 11 : PeplumGathersFront()
                    Case 13 : PeplumPrincessPanelFront()
                End Select
                ' For the back, BDarts 0, 5, 6, 7 or 8 choose a named back. Any other BDarts gives
                ' PeplumGathersBack when the front is gathered (FDarts 11), and PeplumBack
                ' otherwise. For example, FDarts 11 with BDarts 2 gives the gathered front and
                ' back, while FDarts 11 with BDarts 5 gives the shoulder-princess back.
                Select Case udtStyle.BDarts
                    Case 0 : PeplumNoDartsBack()
                    Case 5 : PeplumShoulderPrincessBack()
                    Case 6 : PeplumArmscyePrincessBack()
                    Case 7 : PeplumNecklinePrincessBack()
                    Case 8 : PeplumPrincessPanelBack()
                    Case Else : If udtStyle.FDarts = 11 Then PeplumGathersBack() Else PeplumBack()
                End Select
            ' J1101-C and Weskit share the sheath routines. FDarts 1, 2 and 4 to 7 all give
            ' SheathFront.
            Case "J1101-C", "Weskit"
                Select Case udtStyle.FDarts
                    Case 0 : SheathNoDartsFront()
                    Case 1, 2 : SheathFront()
                    Case 3 : SheathWaistFront()
                    Case 4 To 7 : SheathFront()
                    Case 8 : SheathShoulderPrincessFront()
                    Case 9 : SheathArmscyePrincessFront()
                    Case 12 : SheathNecklinePrincessFront()
                    Case 11 : SheathGathersFront()
                    Case 13 : SheathPrincessPanelFront()
                End Select
                ' FDarts 10 draws neither front nor back here, since there is no front case for it
                ' and this test skips the back. For other FDarts, BDarts values outside 0 to 9
                ' also leave the back undrawn.
                If udtStyle.FDarts <> 10 Then
                    Select Case udtStyle.BDarts
                        Case 0, 1, 2, 3, 4, 9 : If udtStyle.FDarts = 11 Then SheathGathersBack() Else SheathBack()
                        Case 5 : SheathShoulderPrincessBack()
                        Case 6 : SheathArmscyePrincessBack()
                        Case 7 : SheathNecklinePrincessBack()
                        Case 8 : SheathPrincessPanelBack()
                    End Select
                End If
            Case Else
        End Select

        ' Hem step, as in DrawCBlouse. It relies on gdFHemline and gdBHemline being set by the
        ' jacket pieces just drawn.
        gdRuffleLength = gdFHemline + gdBHemline
        Select Case udtStyleText.HemlineTreatment
            Case "Ruffle" : StraightRuffles()
            Case "Flounce" : CircularRuffles(udtSetting.RuffleWidth)
            Case "Graduated" : OffsetFlounceHemline()
            Case "Scallops" : ScallopedTemplate()
            Case "Points" : PointedTemplate()
            Case "Godets"
                Select Case udtStyle.GodetStyle
                    Case 1 : TriangleGodet()
                    Case 2 : SemiCircleGodet()
                    Case 3 : CircularGodet()
                End Select
            Case "Handkerchief" : HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case "Ribbing" : RibbingHem()
            Case "Pleats" : KnifePleatedHem(udtSetting.RuffleWidth)
        End Select

        If udtGlobal.ShowSloper Then
            GetSloperArmDrop()
        End If

        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CreateBlocks(gActiveCAD)
            Dim zlSymbols As Long = gActiveCAD.GetSymbolDefinitionCount()
            If zlSymbols > 1 Then
                gActiveCAD.NonOverlapSymbols(1)
            End If
        End If
        ' The jacket skip list also includes 0, so a sleeveless jacket never reaches the
        ' armhole-facing branch of DrawCSleeve for sleeve code 0.
        Select Case udtStyle.SleeveStyle
            Case Is = -1, 0, 22, 23, 27, 49
            Case Else : DrawCSleeve()
        End Select
        DrawCollar()

        DrawPocket()
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws a children's jumpsuit in two stages. A bodice is chosen by style name, and then the
    ''' pant portion by ULength and the LStyle text. Pants hem, optional sloper, symbol blocks,
    ''' sleeve, collar and pocket follow. "Fitting Jumpsuit" draws its own pants in the first stage
    ''' as well as reaching the second stage.
    ''' </summary>
    Friend Sub DrawCJumpsuit()


        giFBodySide = 0
        giBBodySide = 0
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        Select Case udtStyle.StyleName
            Case "Fitting Jumpsuit"
                SheathFront() : SheathBack()
                JumpsuitSlacks()
                JumpsuitSlacksBack()
            Case "D1101-C"
                ' D1101-C uses ULength 0 for the sheath tie top and any other length for the dress
                ' tie top.
                Select Case udtStyle.ULength
                    Case 0 : TieTopSheathFront()
                    Case Else : DressTieTopFront()
                End Select
            Case "D1103-C"
                ' D1103-C compares ULength with 4 here, where DrawCDressBodice compares it with 0.
                ' Every D1103-C jumpsuit then gets straps, with StrapStyle 1 written into
                ' udtStyle.
                Select Case udtStyle.ULength
                    Case 4 : StraplessSheathFront()
                    Case Else : DressStraplessFront()
                End Select
                udtStyle.StrapStyle = 1
                StraightStraps()
        End Select
        ' ULength 0 adds pants only for T1101-C and D1101-C. Lengths 1 and 2 use the waist-joined
        ' pant routines, 3 uses the empire versions, and other lengths add no pants here.
        Select Case udtStyle.ULength
            Case 0
                Select Case udtStyle.StyleName
                    Case "T1101-C", "D1101-C"
                        Select Case udtStyleText.LStyle
                            Case "Classic"
                                ' CrotchCut 4 gives culottes. Otherwise the front and back pant
                                ' routines follow the bodice dart codes separately: FDarts 8, 9 or
                                ' 12 give a princess-seam front, and BDarts 5, 6 or 7 give a
                                ' princess-seam back. For example, FDarts 8 with BDarts 2 gives a
                                ' princess front with plain slacks back.
                                Select Case udtStyle.CrotchCut
                                    Case 4 : JumpsuitCulottesFront() : JumpsuitCulottesBack()
                                    Case Else
                                        Select Case udtStyle.FDarts
                                            Case 8, 9, 12 : JumpsuitPrincessSeamPantFront()
                                            Case Else : JumpsuitSlacks()
                                        End Select
                                        Select Case udtStyle.BDarts
                                            Case 5, 6, 7 : JumpsuitPrincessSeamPantBack()
                                            Case Else : JumpsuitSlacksBack()
                                        End Select
                                End Select
                            Case "Princess"
                                Select Case udtStyle.FDarts
                                    Case 8, 9, 12 : JumpsuitPrincessSeamPantFront()
                                    Case Else : JumpsuitSlacks()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 5, 6, 7 : JumpsuitPrincessSeamPantBack()
                                    Case Else : JumpsuitSlacksBack()
                                End Select
                        End Select
                End Select
            Case 1, 2
                Select Case udtStyleText.LStyle
                    Case "Classic"
                        Select Case udtStyle.CrotchCut
                            Case 4 : JumpsuitCulottesFrontForWaist() : JumpsuitCulottesBackForWaist()
                            Case Else : JumpsuitSlacksForWaist() : JumpsuitSlacksBackForWaist()
                        End Select
                    Case "Princess"
                        ' Princess at waist length always draws both princess pant pieces,
                        ' whatever the dart codes, unlike the ULength 0 branch.
                        JumpsuitPrincessSeamPantFrontForWaist() : JumpsuitPrincessSeamPantBackForWaist()
                End Select
            Case 3
                Select Case udtStyleText.LStyle
                    Case "Gathered" : JumpsuitGatheredPantFront() : JumpsuitGatheredPantBack()
                    Case Else : EmpireJumpsuitSlacksFront() : EmpireJumpsuitSlacksBack()
                End Select
        End Select

        ' Pants hem treatment. Stirrups and Cuffs have empty branches and add nothing here. The
        ' text keys differ from the top hem list: "Ruffles" rather than "Ruffle", and there is no
        ' "Graduated".
        Select Case udtStyleText.PantsHemline
            Case "Stirrups"
            Case "Band" : DrawKneeband()
            Case "Godets"
                Select Case udtStyle.GodetStyle
                    Case 1 : TriangleGodet()
                    Case 2 : SemiCircleGodet()
                    Case 3 : CircularGodet()
                End Select
            Case "Flounce" : CircularRuffles(udtSetting.RuffleWidth)
            Case "Cuffs"
            Case "Ruffles" : StraightRuffles()
            Case "Scallops" : ScallopedTemplate()
            Case "Points" : PointedTemplate()
            Case "Handkerchief" : HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case "Ribbing" : RibbingHem()
            Case "Pleats" : KnifePleatedHem(udtSetting.RuffleWidth)
        End Select


        ' A jumpsuit sloper overlays both the bodice arm drop and the front pants sloper.
        If udtGlobal.ShowSloper Then
            GetSloperArmDrop()
            PantsSloperFront()
        End If
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CreateBlocks(gActiveCAD)
            Dim zlSymbols As Long = gActiveCAD.GetSymbolDefinitionCount()
            If zlSymbols > 1 Then
                gActiveCAD.NonOverlapSymbols(1)
            End If
        End If
        ' Sleeve skip list, as for tops.
        Select Case udtStyle.SleeveStyle
            Case Is = -1, 22, 23, 27, 49
            Case Else : DrawCSleeve()
        End Select
        DrawCollar()

        DrawPocket()
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws children's pants: body pieces by style name, then waistband or facing pieces only for
    ''' garment type 6, then the pants hem, the optional pants sloper and pockets. There is no
    ''' symbol-block step and no sleeve or collar call.
    ''' </summary>
    Friend Sub DrawCPants()


        giFBodySide = 0
        giBBodySide = 0

        ' LDarts 0 is raised to 1 and written back to udtStyle before any piece routine reads it,
        ' so those routines never see 0.
        If udtStyle.LDarts = 0 Then
            udtStyle.LDarts = 1
        End If

        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        ' An empty style name falls back to P1100-C. The default stays in udtStyle after the call.
        If udtStyle.StyleName = "" Then udtStyle.StyleName = "P1100-C"


        Select Case udtStyle.StyleName
            Case "P1100-C"
                ' P1100-C uses knit slacks for waist code 3 and darted slacks for every other
                ' code.
                Select Case udtStyle.LWaist
                    Case 3
                        KnitSlacksFront()
                        KnitSlacksBack()
                    Case Else
                        SlacksFront()
                        SlacksBack()
                End Select
            Case "P1101-C"
                KnitSlacksFront()
                KnitSlacksBack()
            Case "P1102-C"
                P1102Front()
                P1102Back()
            Case "P1103-C"
                ' P1103-C with waist 7 pairs the pull-on front with the standard back. Waist 4 and
                ' the default case branch on the LDarts text, where waist 4 also accepts "Box
                ' Pleats" as darted. Text that matches no case draws no pieces. A "Button Fly"
                ' closure then adds FlyFront.
                Select Case udtStyle.LWaist
                    Case 7
                        PullOnPants()
                        SlacksBack()
                    Case 4
                        Select Case udtStyleText.LDarts
                            Case "Darts", "Box Pleats"
                                SlacksFront() : SlacksBack()
                            Case "Pleats" : PleatedSlacks()
                                SlacksBack()
                        End Select
                    Case 3
                        SlacksFront()
                        SlacksBack()
                    Case Else
                        Select Case udtStyleText.LDarts
                            Case "Darts"
                                SlacksFront() : SlacksBack()
                            Case "Pleats" : PleatedSlacks()
                                SlacksBack()
                        End Select
                End Select
                Select Case udtStyleText.LClosure
                    Case "Button Fly" : FlyFront()
                End Select
            Case "P1104-C"
                Select Case udtStyle.LWaist
                    Case 7 : PullOnPants()
                        SlacksBack()
                    Case Else : SlacksFront() : SlacksBack()
                End Select
                Select Case udtStyleText.LClosure
                    Case "Button Fly" : FlyFront()
                End Select
            Case "P1105-C"
                YokeJeans() : YokeJeansBack()
                Select Case udtStyleText.LClosure
                    Case "Button Fly" : FlyFront()
                End Select
            ' Culotte front and back are chosen separately by waist code. For example, waist 4
            ' gives a darted front with an elastic back, and waist 7 gives an elastic front with a
            ' darted back.
            Case "P1106-C"
                Select Case udtStyle.LWaist
                    Case 7
                        ElasticCulottesFront() : DartedCulottesBack()
                    Case 3
                        ElasticCulottesFront()
                        ElasticCulottesBack()
                    Case 4 : DartedCulottes() : ElasticCulottesBack()
                    Case Else : DartedCulottes() : DartedCulottesBack()
                End Select
            Case "P1107-C"
                ' Both waist cases of P1107-C draw the same slacks. The skort front panel is added
                ' after them.
                Select Case udtStyle.LWaist
                    Case 4 : SlacksFront() : SlacksBack()
                    Case Else : SlacksFront() : SlacksBack()
                End Select
                SkortFrontPanel()
            Case "P1108-C" : P1108Front() : P1108Back()
            Case "P1109-C" : WrapPantsFront()
            Case "P1110-C" : SidePanelSlacksFront() : SidePanelSlacksBack()
            Case "P1111-C"

                ' P1111-C uses the pull-on front only for waist 7. Every other code gets
                ' SlacksFront and SlacksBack.
                Select Case udtStyle.LWaist
                    Case 7
                        PullOnPants()
                        SlacksBack()
                    Case 4 : SlacksFront() : SlacksBack()
                    Case 3 : SlacksFront() : SlacksBack()
                    Case Else : SlacksFront()
                        SlacksBack()
                End Select
                Select Case udtStyleText.LClosure
                    Case "Button Fly" : FlyFront()
                End Select
            ' P1112-C adds FlyFront unconditionally, without checking LClosure.
            Case "P1112-C"
                BoxerShorts()
                FlyFront()
        End Select

        ' Waistbands and facings are added only when the global garment type is 6. Otherwise the
        ' pants hem follows the body pieces directly.
        If giGarmentType = 6 Then
            Select Case udtStyleText.LStyle
                Case "Sailor"
                    Select Case udtStyle.LWaist
                        ' Sailor waist 2 gives the back facing. Waist 1 or 4 gives the back
                        ' waistband. Other waist codes add nothing.
                        Case 2 : PantFacingBack()
                        Case 1, 4 : SailorBackWaistband()
                    End Select
                Case "Wrap Pants" : WrapPantsTie()
                ' Tap Pants gets an elastic waistband only for waist code 1.
                Case "Tap Pants" : Select Case udtStyle.LWaist : Case 1 : ElasticWaistband() : End Select
                Case "Hip Huggers"
                    Select Case udtStyle.LWaist
                        Case 1 : PantWaistband()
                        Case 2 : HipHuggerFacing()
                        Case 6 : ContouredWaistband()
                    End Select
                Case "Pull On" : PantWaistband()
                Case "Work Out", "Stretch Yoke"
                ' No Sideseam maps waist codes to pieces. Codes 1 and 8 give a waistband, 4 and 7
                ' give elastic, 12 gives a curved band, and 6 gives a contoured band. Unlisted
                ' codes add nothing.
                Case "No Sideseam"
                    Select Case udtStyle.LWaist
                        Case 1, 8 : PantWaistband()
                        Case 2
                            ' Facing type depends on front torso darts. A count of 0 gives the
                            ' no-dart facing, and any other count gives PantFacing.
                            If udtStyle.NumFTorsoDarts = 0 Then PantNoDartFacing() Else PantFacing()
                        Case 3
                            ' Both branches call PantWaistband, so waist code 3 gets a waistband
                            ' whatever the drop settings are.
                            If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then : PantWaistband()
                            Else : PantWaistband()
                            End If
                        Case 4 : ElasticWaistband()
                        Case 7 : ElasticWaistband()
                        Case 12 : CurvedWaistband()
                        Case 6 : ContouredWaistband()
                    End Select
                Case Else
                    Select Case udtStyle.LWaist
                        Case 1, 8 : PantWaistband()
                        Case 2 : If udtStyle.NumFTorsoDarts = 0 Then : PantNoDartFacing() : Else : PantFacing()
                            End If
                        Case 3
                            ' Default waist 3 handling runs two separate tests. CrotchCut 4 adds
                            ' an elastic waistband, and an LDarts text of "Princess" adds a plain
                            ' one. Both can run, or neither.
                            If udtStyle.CrotchCut = 4 Then : ElasticWaistband()
                            End If
                            If udtStyleText.LDarts = "Princess" Then : PantWaistband()
                            End If
                        Case 4 : ElasticWaistband()
                        Case 6 : ContouredWaistband()
                        Case 7 : ElasticWaistband()
                        Case 12 : CurvedWaistband()
                    End Select
            End Select
        End If
        ' Pants hem treatment, keyed the same way as in DrawCJumpsuit.
        Select Case udtStyleText.PantsHemline
            Case "Stirrups"
            Case "Band" : DrawKneeband()
            Case "Godets"
                Select Case udtStyle.GodetStyle
                    Case 1 : TriangleGodet()
                    Case 2 : SemiCircleGodet()
                    Case 3 : CircularGodet()
                End Select
            Case "Flounce" : CircularRuffles(udtSetting.RuffleWidth)
            Case "Cuffs"
            Case "Ruffles" : StraightRuffles()
            Case "Scallops" : ScallopedTemplate()
            Case "Points" : PointedTemplate()
            Case "Handkerchief" : HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case "Ribbing" : RibbingHem()
            Case "Pleats" : KnifePleatedHem(udtSetting.RuffleWidth)
        End Select

        ' A pants sloper is drawn when ShowSloper is on. There is no arm-drop call here because
        ' pants have no bodice.
        If udtGlobal.ShowSloper Then
            PantsSloperFront()
        End If
        DrawPocket()
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws a children's skirt in four stages. Body pieces come from the style name, then
    ''' waistband or facing pieces from the style name and waist code, then the hem treatment, then
    ''' the optional skirt sloper. Most styles pick separate front and back routines from
    ''' HemlineSweep (2 flared, 1 or 3 straight) and LWaist (3 elastic front and back, 4 elastic
    ''' back only, 7 elastic front only).
    ''' </summary>
    Friend Sub DrawCSkirt()


        giFBodySide = 0
        giBBodySide = 0
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        Select Case udtStyle.StyleName
            Case "S1100-C" 'straight
                ' For example, S1100-C with HemlineSweep 1 and LWaist 4 gives
                ' StraightDartedSkirtFront with StraightSkirtElasticBack.
                Select Case udtStyle.HemlineSweep
                    Case 2 'A-Line, Flared
                        Select Case udtStyle.LWaist
                            Case 3 : FlaredElasticSkirtFront() : FlaredElasticSkirtBack()
                            Case 4 : FlaredDartedSkirtFront() : FlaredElasticSkirtBack()
                            Case 7 : FlaredElasticSkirtFront() : FlaredDartedSkirtBack()
                            Case Else : FlaredDartedSkirtFront() : FlaredDartedSkirtBack()
                        End Select
                    Case Else
                        Select Case udtStyle.LWaist
                            Case 7 : StraightSkirtElasticFront() : StraightDartedSkirtBack()
                            Case 3 : StraightElasticSkirtFront() : StraightElasticSkirtBack()
                            Case 4 : StraightDartedSkirtFront() : StraightSkirtElasticBack()
                            Case Else : StraightDartedSkirtFront() : StraightDartedSkirtBack()
                        End Select
                End Select
            Case "S1101-C"
                Select Case udtStyle.HemlineSweep
                    Case 2 : KnitFlaredSkirtFront() : KnitFlaredSkirtBack()
                    Case Else : KnitStraightSkirtFront() : KnitStraightSkirtBack()
                End Select
            Case "S1102-C" 'a-line
                Select Case udtStyle.LWaist
                    Case 7 : ALineElasticSkirtFront() : ALineSkirtBack()
                    Case 4 : ALineSkirtFront() : ALineElasticSkirtBack()
                    Case 3 : ALineElasticSkirtFront() : ALineElasticSkirtBack()
                    Case Else : ALineSkirtFront() : ALineSkirtBack()
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
            Case "S1103-C"
                ' S1103-C draws pieces only for HemlineSweep 1, 2 or 3. Any other sweep value
                ' leaves the body empty.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        Select Case udtStyle.LWaist
                            Case 7 : StraightSkirtElasticFront() : StraightDartedSkirtBack()
                            Case 3 : StraightElasticSkirtFront() : StraightElasticSkirtBack()
                            Case 4 : StraightDartedSkirtFront() : StraightSkirtElasticBack()
                            Case Else : StraightDartedSkirtFront() : StraightDartedSkirtBack()
                        End Select
                    Case 2
                        Select Case udtStyle.LWaist
                            Case 3 : FlaredElasticSkirtFront() : FlaredElasticSkirtBack()
                            Case 4 : FlaredDartedSkirtFront() : FlaredElasticSkirtBack()
                            Case 7 : FlaredElasticSkirtFront() : FlaredDartedSkirtBack()
                            Case Else : FlaredDartedSkirtFront() : FlaredDartedSkirtBack()
                        End Select
                End Select
            Case "S1104-C"
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        Select Case udtStyle.LWaist
                            Case 7
                                ' Gored skirts use NumGores 1 for the plain gored routines and 2
                                ' for the ten-gore routines. In the waist cases above the last
                                ' one, any other gore count draws nothing.
                                Select Case udtStyle.NumGores
                                    Case 1 : StraightGoredElasticSkirtFront() : StraightGoredSkirtBack()
                                    Case 2 : StraightTenGoredElasticSkirtFront() : StraightTenGoredSkirtBack()
                                End Select
                            Case 4
                                Select Case udtStyle.NumGores
                                    Case 1 : StraightGoredSkirtFront() : StraightGoredElasticSkirtBack()
                                    Case 2 : StraightTenGoredSkirtFront() : StraightTenGoredElasticSkirtBack()
                                End Select
                            Case 3
                                Select Case udtStyle.NumGores
                                    Case 1 : StraightGoredElasticSkirtFront() : StraightGoredElasticSkirtBack()
                                    Case 2 : StraightTenGoredElasticSkirtFront() : StraightTenGoredElasticSkirtBack()
                                End Select
                            Case Else
                                Select Case udtStyle.NumGores
                                    Case 1 : StraightGoredSkirtFront() : StraightGoredSkirtBack()
                                    Case 2 : StraightTenGoredSkirtFront() : StraightTenGoredSkirtBack()
                                End Select
                        End Select
                    Case 2 'flared
                        Select Case udtStyle.LWaist
                            Case 7
                                Select Case udtStyle.NumGores
                                    Case 1 : FlaredGoredElasticSkirtFront() : FlaredGoredSkirtBack()
                                    Case 2 : FlaredTenGoredElasticSkirtFront() : FlaredTenGoredSkirtBack()
                                End Select
                            Case 4
                                Select Case udtStyle.NumGores
                                    Case 1 : FlaredGoredSkirtFront() : FlaredGoredElasticSkirtBack()
                                    Case 2 : FlaredTenGoredSkirtFront() : FlaredTenGoredElasticSkirtBack()
                                End Select
                            Case 3
                                Select Case udtStyle.NumGores
                                    Case 1 : FlaredGoredElasticSkirtFront() : FlaredGoredElasticSkirtBack()
                                    Case 2 : FlaredTenGoredElasticSkirtFront() : FlaredTenGoredElasticSkirtBack()
                                End Select
                            Case Else
                                ' Only this last flared case treats any gore count other than 2 as
                                ' plain gored.
                                Select Case udtStyle.NumGores
                                    Case 2 : FlaredTenGoredSkirtFront() : FlaredTenGoredSkirtBack()
                                    Case Else : FlaredGoredSkirtFront() : FlaredGoredSkirtBack()
                                End Select
                        End Select
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
            Case "S1105-C"
                ' S1105-C uses knit gored routines with the same sweep and gore-count rules, and
                ' has no waist-code variation.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        Select Case udtStyle.NumGores
                            Case 1 : KnitStraightGoredSkirtFront() : KnitStraightGoredSkirtBack()
                            Case 2 : KnitStraightTenGoredSkirtFront() : KnitStraightTenGoredSkirtBack()
                        End Select
                    Case 2
                        Select Case udtStyle.NumGores
                            Case 1 : KnitFlaredGoredSkirtFront() : KnitFlaredGoredSkirtBack()
                            Case 2 : KnitFlaredTenGoredSkirtFront() : KnitFlaredTenGoredSkirtBack()
                        End Select
                End Select
            Case "S1106-C" : KnitCrossoverSkirtFront() : KnitFlaredSkirtBack()
            Case "S1107-C" : FlouncedSkirtFront()
            Case "S1108-C" : CurvedPanelSkirt()
            Case "S1109-C" : StraightDartedSkirtFront() : StraightDartedSkirtBack()
            Case "S1110-C"
                ' S1110-C uses separate gathered front and back for straight sweeps, but a single
                ' FlaredGatheredSkirt routine for sweep 2.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3 : StraightGatheredSkirtFront() : StraightGatheredSkirtBack()
                    Case 2 : FlaredGatheredSkirt()
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
            Case "Classic"
                ' Classic adds waist code 9, which switches both halves to the yoke routines.
                ' Other codes follow the same elastic and darted pairing as S1100-C.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        Select Case udtStyle.LWaist
                            Case 7 : StraightSkirtElasticFront() : StraightDartedSkirtBack()
                            Case 3 : StraightElasticSkirtFront() : StraightElasticSkirtBack()
                            Case 4 : StraightDartedSkirtFront() : StraightSkirtElasticBack()
                            Case 9 : StraightDartedYokeSkirtFront() : StraightDartedYokeSkirtBack()
                            Case Else : StraightDartedSkirtFront() : StraightDartedSkirtBack()
                        End Select
                    Case 2
                        Select Case udtStyle.LWaist
                            Case 3 : FlaredElasticSkirtFront() : FlaredElasticSkirtBack()
                            Case 4 : FlaredDartedSkirtFront() : FlaredElasticSkirtBack()
                            Case 7 : FlaredElasticSkirtFront() : FlaredDartedSkirtBack()
                            Case 9 : FlaredYokeSkirtFront() : FlaredYokeSkirtBack()
                            Case Else : FlaredDartedSkirtFront() : FlaredDartedSkirtBack()
                        End Select
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
            Case "Pleated"
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        ' Pleated skirts keep the pleated front for every waist code. Only the
                        ' back changes, with waist 4 giving an elastic back.
                        Select Case udtStyle.LWaist
                            Case 4 : StraightPleatedSkirtFront() : StraightSkirtElasticBack()
                            Case Else : StraightPleatedSkirtFront() : StraightDartedSkirtBack()
                        End Select
                    Case 2 : FlaredPleatedSkirtFront() : FlaredPleatedSkirtBack()
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
            Case "Circle" : CircleSkirt()
            Case "Yoked"
                ' Yoked draws the yoke first, choosing it by waist code, then an optional fly,
                ' then the lower skirt chosen by the LYoke text. Waist codes not listed draw no
                ' yoke, but the lower skirt is still drawn.
                Select Case udtStyle.LWaist
                    Case 1, 2, 4, 8, 11, 12 : DartedSkirtYokeFront()
                    Case 3 : FullElasticSkirtYoke()
                    Case 7 : DartedSkirtElasticYokeFront()
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
                Select Case udtStyleText.LYoke
                    Case "Straight" : Select Case udtStyle.HemlineSweep
                            Case 1, 3 : DropSkirtStraightFront()
                            Case 2 : DropSkirtFlared()
                        End Select
                    Case "Gathered" : DropSkirtGathered()
                    Case "Gored" : Select Case udtStyle.HemlineSweep
                            Case 1, 3 : DropSkirtGoredFront()
                            Case 2 : DropSkirtFlaredGoredFront()
                        End Select
                    Case "Pleated" : NoDartKnifePleatedSkirt()
                    Case "Handkerchief" : HandkerchiefSkirt()
                    Case "Draped" : DropDrapedSkirt()
                    Case "Circle" : CircleSkirt()
                End Select
            Case "Knife Pleats" : KnifePleatedSkirt()
            Case "Pull On" : PullOnSkirtFront() : PullOnSkirtBack()
                ' These two styles test the numeric closure code 3 rather than the closure text
                ' used by the other styles.
                If udtStyle.LClosure = 3 Then : FlyFront()
                End If
            Case "Hip Hugger" : HipHuggerSkirtFront() : HipHuggerSkirtBack()
                If udtStyle.LClosure = 3 Then : FlyFront()
                End If
            Case "Slinky" : SlinkySkirtFront() : SlinkySkirtBack()
            Case "Inset Hem"
                ' InsetPleats 1 gives side inset pieces and 2 gives center inset pieces. Each
                ' pairs elastic and plain halves by waist code. Other InsetPleats values draw no
                ' body.
                Select Case udtStyle.InsetPleats
                    Case 1
                        Select Case udtStyle.LWaist
                            Case 7 : ElasticInsetPleatsSkirtSideFront() : InsetPleatsSkirtSideBack()
                            Case 4 : InsetPleatsSkirtSideFront() : ElasticInsetPleatsSkirtSideBack()
                            Case 3 : ElasticInsetPleatsSkirtSideFront() : ElasticInsetPleatsSkirtSideBack()
                            Case Else : InsetPleatsSkirtSideFront() : InsetPleatsSkirtSideBack()
                        End Select
                    Case 2 ' center inset
                        Select Case udtStyle.LWaist
                            Case 3 : InsetPleatsElasticSkirtFront() : InsetPleatsElasticSkirtBack()
                            Case 4 : InsetPleatsSkirtFront() : InsetPleatsElasticSkirtBack()
                            Case 7 : InsetPleatsElasticSkirtFront() : InsetPleatsSkirtBack()
                            Case Else : InsetPleatsSkirtFront() : InsetPleatsSkirtBack()
                        End Select
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
            Case "Handkerchief" : HandkerchiefSkirt()
            Case "Tiered"
                ' Tiered always adds the tiered drop skirt after a yoke. Waist codes 3 and 7 give
                ' the elastic yoke, and all others give the dartless yoke.
                Select Case udtStyle.LWaist
                    Case 3 : FullElasticSkirtYoke()
                    Case 4 : DartlessSkirtYokeFront()
                    Case 7 : FullElasticSkirtYoke()
                    Case Else : DartlessSkirtYokeFront()
                End Select
                DropSkirtTieredFront()
            Case "Paper Bag" : PaperBagSkirtFront()
            Case "Asymmetrical" : AsymmetricalSkirtFront()
            Case "Eight Panel" : PanelSkirtFront()
            Case "Sarong" : SarongSkirtFront()
            Case "Chevron" : ChevronSkirtYokeFront() : ChevronSkirtFront()
            Case "Inset Panel"
                ' Inset Panel keeps the same front for every waist code and changes only the back:
                ' elastic for waist 3, darted otherwise.
                Select Case udtStyle.LWaist
                    Case 3 : InsetPanelPullOnSkirtFront() : StraightElasticSkirtBack()
                    Case Else : InsetPanelPullOnSkirtFront() : StraightDartedSkirtBack()
                End Select
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly" : FlyFront()
                End Select
        End Select

        ' Waistband stage. Sarong, Paper Bag and Asymmetrical get no waist finish. Yoked, Pull On
        ' and Tiered have their own mappings, and every other style uses the default table below.
        Select Case udtStyle.StyleName
            Case "Sarong", "Paper Bag", "Asymmetrical"
            Case "Yoked"
                Select Case udtStyle.LWaist
                    Case 1, 8 : PantWaistband()
                    Case 2 : SkirtFacing()
                    Case 4 : ElasticWaistband()
                    Case 7 : ElasticWaistband()
                    Case 6 : ContouredWaistband()
                    Case 12 : CurvedWaistband()
                End Select
            Case "Pull On" : PantWaistband()
            Case "Tiered"
                Select Case udtStyle.LWaist
                    Case 1, 8 : PantWaistband()
                    Case 2 : TieredSkirtFacing()
                    Case 4 : ElasticWaistband()
                    Case 6 : ContouredWaistband()
                    Case 7 : ElasticBackWaistband()
                    Case 12 : CurvedWaistband()
                End Select
            Case Else
                ' Default waist finish by LWaist: 1 or 8 give a waistband, 2 gives a facing, 6
                ' gives a contoured band, and 12 gives a curved band. Codes 3, 4 and 7 depend
                ' further on the LStyle text.
                Select Case udtStyle.LWaist
                    Case 1, 8 : PantWaistband()
                    Case 2
                        Select Case udtStyleText.LStyle
                            Case "Hip Hugger" : HipHuggerFacing()
                            Case Else : SkirtFacing()
                        End Select
                    Case 3
                        ' For waist 3, Classic gets an elastic waistband when HemlineSweep is 2,
                        ' and Gathered gets a plain waistband when HemlineSweep is 2. Gored,
                        ' A-Line and Inset Hem always get elastic, and other style texts get
                        ' nothing.
                        Select Case udtStyleText.LStyle
                            Case "Classic"
                                If udtStyle.LWaist <> 3 Then : ElasticWaistband()
                                End If
                                If udtStyle.HemlineSweep = 2 Then : ElasticWaistband()
                                End If
                            Case "Gathered" : If udtStyle.HemlineSweep = 2 Then : PantWaistband()
                                End If
                            Case "Gored", "A-Line", "Inset Hem" : ElasticWaistband()
                        End Select
                    ' Waist 4 gives an elastic waistband to every style text except Gathered.
                    Case 4 : If udtStyleText.LStyle <> "Gathered" Then : ElasticWaistband()
                        End If
                    Case 6 : ContouredWaistband()
                    Case 7
                        Select Case udtStyleText.LStyle
                            Case "Classic" : ElasticWaistband()
                            Case "Gored", "A-Line", "Inset Hem" : ElasticWaistband()
                        End Select
                    Case 12 : CurvedWaistband()
                End Select
        End Select


        ' Hem step, using the hemline lengths from the skirt pieces drawn above.
        gdRuffleLength = gdFHemline + gdBHemline
        Select Case udtStyleText.HemlineTreatment
            Case "Ruffle" : StraightRuffles()
            Case "Flounce" : CircularRuffles(udtSetting.RuffleWidth)
            Case "Graduated" : OffsetFlounceHemline()
            Case "Scallops" : ScallopedTemplate()
            Case "Points" : PointedTemplate()
            Case "Godets"
                Select Case udtStyle.GodetStyle
                    Case 1 : TriangleGodet()
                    Case 2 : SemiCircleGodet()
                    Case 3 : CircularGodet()
                End Select
            Case "Handkerchief" : HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case "Ribbing" : RibbingHem()
            Case "Pleats" : KnifePleatedHem(udtSetting.RuffleWidth)
        End Select

        ' No skirt sloper is overlaid for Circle, Knife Pleats or Handkerchief style texts, even
        ' when ShowSloper is on.
        Select Case udtStyleText.LStyle
            Case "Circle", "Knife Pleats", "Handkerchief"
            Case Else
                If udtGlobal.ShowSloper Then
                    SkirtSloperFront()
                End If
        End Select
        DrawPocket()
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws an infant garment by style name. It does not reset the side indices and has no sloper
    ''' step. Its hem list is shorter and includes Footies. The sleeve step skips I1105-C in
    ''' addition to the usual skip codes.
    ''' </summary>
    Friend Sub DrawInfants()
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        Select Case udtStyle.StyleName
            Case "I1101-C"
                InfantTShirtFront()
            Case "I1102-C"
                InfantBlouseFront()
            Case "I1103-C"
                InfantTankFront()
            Case "I1104-C"
                InfantSundressFront()
                ' I1104-C and I1105-C add coverall slacks front and back after the bodice front.
                InfantCoverallSlacks() : InfantCoverallSlacksBack()
            Case "I1105-C"
                InfantDolmanFront()
                InfantCoverallSlacks() : InfantCoverallSlacksBack()
            Case "I1106-C"
                InfantPantaloons()
            Case "I1107-C"
                Diaper()
            Case "I1108-C"
                InfantBlouseFront()

            Case Else
        End Select

        gdRuffleLength = gdFHemline + gdBHemline
        ' Infant hem treatments are keyed by their own text list. Unlisted treatments add nothing.
        Select Case udtStyleText.HemlineTreatment
            Case "Footies"
                FootiesFront()
            Case "Ribbing"
                RibbingHem()
            Case "Ruffles"
                StraightRuffles()
            Case "Flounce"
                CircularRuffles(udtSetting.RuffleWidth)
        End Select
        ' Symbol blocks are built for output forms, as in the other garment routines.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CreateBlocks(gActiveCAD)
            Dim zlSymbols As Long = gActiveCAD.GetSymbolDefinitionCount()
            If zlSymbols > 1 Then
                gActiveCAD.NonOverlapSymbols(1)
            End If
        End If
        ' I1105-C is excluded from the sleeve call by style name, so it never gets DrawCSleeve
        ' even with a sleeve code that would normally draw one.
        Select Case udtStyle.SleeveStyle
            Case Is = -1, 22, 23, 27, 49
            Case Else
                Select Case udtStyle.StyleName
                    Case "I1105-C"
                    Case Else : DrawCSleeve()
                End Select
        End Select
        DrawCollar()

        DrawPocket()
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws neckline facings and linings onto the collar canvas, or onto CAD1 for print,
    ''' full-screen and save. Collar styles 9, 11, 24, 26, 27, 28 and 29 skip everything. The facing
    ''' is chosen by global garment type and then by style name. In most branches UClosure 7 or 8
    ''' suppresses the facing. giComponentFlag is 2 while drawing and is reset to 1 at the end.
    ''' </summary>
    Friend Sub DrawCFacing()
        Select Case udtStyle.CollarStyle
            Case 9, 11, 24, 26, 27, 28, 29
            Case Else


                giFBodySide = 0
                giBBodySide = 0
                If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
                    ' In output modes the collar canvas reference becomes the main canvas, so
                    ' facings are added to the existing drawing. Otherwise they go onto CADCollar,
                    ' which this routine does not clear.
                    CADCollar = CAD1
                End If
                gActiveCAD = CADCollar
                giComponentFlag = 2

                ' Garment types not listed here (for example 1 or 6) draw no facing, but the
                ' block, zoom and reset steps below still run.
                Select Case giGarmentType
                    Case 9
                        Select Case udtStyle.StyleName
                            Case "I1101-C", "I1102-C", "I1103-C", "I1108-C"
                                ' Infant tops with neckline 2 or 3 get no-dart facings. Any other
                                ' neckline gets binding instead.
                                Select Case udtStyle.FNeckline
                                    Case 2, 3
                                        NoDartNecklineFacings()
                                    Case Else : BindingCollar()
                                End Select
                        End Select
                    Case 2
                        Select Case udtStyle.StyleName
                            Case "T1101-C", "T1103-C", "I1101-C" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : NoDartNecklineFacings()
                                End If
                            Case "T1104-C" : ChildrenClassicVestLiningFront()
                            Case "D1101-C" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : TieTopFacingFront()
                                End If
                        End Select
                    Case 3
                        Select Case udtStyle.StyleName

                            Case "D1100-C" : SheathNecklineFacings()
                            Case "D1101-C" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : TieTopFacingFront()
                                End If
                            ' D1103-C gets a closure facing for UClosure 1, 2, 3, 7 or 8, so codes
                            ' 7 and 8 still produce a facing here. Codes 0, 4, 5 and 6 get the
                            ' plain strapless facing, and any other code gets none.
                            Case "D1103-C" : Select Case udtStyle.UClosure
                                    Case 1, 2, 3, 7, 8 : StraplessSheathFacingFrontClosure()
                                    Case 0, 4, 5, 6 : StraplessSheathFacingFront()
                                End Select
                            Case "Sundress" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SundressSheathFacingFront()
                                End If
                            Case "Halter" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : HalterSheathFacingFront()
                                End If
                            ' Bib Top and T1107-C are listed only so that they get no facing from
                            ' the default branch.
                            Case "Bib Top", "T1107-C"
                            Case Else : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SheathNecklineFacings()
                                End If
                        End Select
                    Case 4
                        Select Case udtStyle.StyleName
                            Case "Classic"
                                ' Lining 1 gives facings, chosen by whether FDarts is 0. Lining 2
                                ' gives full lining fronts matched to the dart style, where FDarts
                                ' 8, 9, 12 and 13 all share the shoulder-princess lining. Other
                                ' lining codes draw nothing.
                                Select Case udtStyle.Lining
                                    Case 1
                                        Select Case udtStyle.FDarts
                                            Case 0 : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : NoDartNecklineFacings()
                                                End If
                                            Case Else : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SheathNecklineFacings()
                                                End If
                                        End Select
                                    Case 2
                                        Select Case udtStyle.FDarts
                                            Case 0 : JacketLiningNoDartsFront()
                                            Case 1 To 7 : JacketLiningFront()
                                            Case 8, 9, 12, 13
                                                JacketLiningShoulderPrincessFront()
                                            Case 11 : JacketLiningGathersFront()
                                            Case 10 : LiningPanelStyleFront()
                                        End Select
                                End Select
                        End Select
                    Case 5
                        Select Case udtStyle.StyleName
                            ' Type 5 sends these style names to facings chosen by front darts.
                            ' FDarts 0 gives the no-dart version and any other value the darted
                            ' one, as long as the closure is not 7 or 8.
                            Case "Classic", "T1101-C", "Sleeveless", "Raglan", "Dolman", "Kimono", "Jumper", "Asian"
                                Select Case udtStyle.FDarts
                                    Case 0 : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : NoDartNecklineFacings()
                                        End If
                                    Case Else : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SheathNecklineFacings()
                                        End If
                                End Select
                            Case "Sundress" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SundressSheathFacingFront()
                                End If
                            Case "Halter" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : HalterSheathFacingFront()
                                End If
                            Case "Coveralls" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : NoDartNecklineFacings()
                                End If
                            Case "Straight Arm" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : ShirtNecklineFacings()
                                End If
                            Case "D1101-C" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : TieTopFacingFront()
                                End If
                            Case "Off Shoulder" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SheathOffShoulderFacingFront()
                                End If
                            Case "D1103-C" : Select Case udtStyle.UClosure
                                    Case 1, 2, 3, 7, 8 : StraplessSheathFacingFrontClosure()
                                    Case 0, 4, 5, 6 : StraplessSheathFacingFront()
                                End Select
                        End Select
                    Case 7
                        Select Case udtStyle.StyleName
                            ' Type 7 handles a longer list of style names in the same dart-based
                            ' way as type 5.
                            Case "Classic", "T1101-C", "Sleeveless", "Yoked", "Raglan", "Dolman", "Kimono", "Jumper", "Belted", "Tent", "Inset Yoke", "Slant Seam", "Asian"
                                Select Case udtStyle.FDarts
                                    Case 0 : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : NoDartNecklineFacings()
                                        End If
                                    Case Else : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SheathNecklineFacings()
                                        End If
                                End Select
                            Case "D1103-C" : Select Case udtStyle.UClosure
                                    Case 1, 2, 3, 7, 8 : StraplessSheathFacingFrontClosure()
                                    Case 0, 4, 5, 6 : StraplessSheathFacingFront()
                                End Select
                            Case "Sundress" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SundressSheathFacingFront()
                                End If
                            Case "Halter" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : HalterSheathFacingFront()
                                End If
                            Case "Casual", "Oversized", "Caftan" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : ShirtNecklineFacings()
                                End If
                            Case "D1101-C" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : TieTopFacingFront()
                                End If
                            Case "Off Shoulder" : If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 Then : SheathOffShoulderFacingFront()
                                End If
                            ' Pleated draws a front and a back facing regardless of closure code.
                            Case "Pleated"
                                SheathStitchedPleatsFacingFront()
                                BackNecklineFacings()
                        End Select
                End Select

                ' Blocks are built on the collar canvas only when a collar style is set, and
                ' spread apart only when there is more than one definition. In output modes this
                ' canvas is CAD1.
                If udtStyle.CollarStyle > 0 Then
                    gActiveCAD = CADCollar
                    CreateBlocks(gActiveCAD)
                    Dim zlSymbols As Long = CADCollar.GetSymbolDefinitionCount()
                    If zlSymbols > 1 Then
                        CADCollar.NonOverlapSymbols(1)
                    End If
                End If
                ' After the zoom, the main canvas is made active again and the flag goes back to
                ' 1, which the garment routines that call this one rely on for their later steps.
                CADCollar.ZoomAllTool()
                gActiveCAD = CAD1
                giComponentFlag = 1
        End Select
    End Sub
    ''' <summary>
    ''' Draws the sleeve or armhole finish for the current sleeve code. In output modes it draws
    ''' onto CAD1. Otherwise it clears and draws onto CADSleeve. It adds a sleeve sloper and a cuff
    ''' when required, then makes CAD1 active again.
    ''' </summary>
    Friend Sub DrawCSleeve()


        giFBodySide = 0
        giBBodySide = 0

        ' In output modes the sleeve canvas reference becomes CAD1 and nothing is cleared, so the
        ' sleeve is added beside the body pieces already drawn. Otherwise the separate sleeve
        ' canvas is cleared first.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CADSleeve = CAD1
            gActiveCAD = CADSleeve
        Else
            gActiveCAD = CADSleeve
            CADSleeve.ClearDrawing()
        End If

        Select Case udtStyle.SleeveStyle
            ' Code 0 gives a bound armhole when FDarts is 11, FNeckline is 20 or BNeckline is 8.
            ' If none of these holds, only the five listed styles get it, and every other style
            ' gets nothing.
            Case 0
                If udtStyle.FDarts = 11 Or udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                    BoundArmholeFacing()
                Else
                    Select Case udtStyle.StyleName
                        Case "T1102-C", "T1101-C", "I1101-C", "I1102-C", "I1103-C"
                            BoundArmholeFacing()
                    End Select
                End If
            Case 2 : FittedSleeve()
            Case 3 : DartedCapSleeve()
            Case 4 : PetalSleeve()
            Case 5 : BellSleeve()
            Case 26 : BishopSleeve()
            Case 6 : SplitSleeve()
            Case 7 : CapSleeve()
            ' Code 27 calls DrawBlouse for garment type 2 or DrawDressBodice for type 3. Type 5
            ' and other types draw nothing.
            Case 27
                Select Case giGarmentType
                    Case 2 : DrawBlouse()
                    Case 3 : DrawDressBodice()
                    Case 5
                End Select
            Case 31 : ShortCapSleeve()
            Case 9 : DartedSplitSleeve()
            Case 28 : HalfCircleSleeve()
            Case 29 : FlangeSleeve()
            Case 30 : FitFlareSleeve()
            Case 32 : TwoPcCurvedSeamSleeve()
            Case 33 : ThreePcCurvedSleeve()
            Case 34 : FlaredGoredSleeve()
            Case 8 : PuffSleeve()
            Case 10 : CowlSleeve()
            Case 11 : PleatedSleeve()
            Case 12 : CircleSleeve()
            Case 13 : OffsetCircleSleeve()
            Case 14, 35 : JulietSleeve()
            Case 15 : ShirredSleeve()
            Case 16 : JacketUpperSleeve()
            Case 18 : LegOMuttonSleeve()
            Case 17 : CoatSleeve()
            Case 20 : OversizedSleeve()
            Case 19 : LanternSleeve()
            Case 38 : BoundArmholeFacing()
            Case 41 : RuchedSleeve()
            Case 39 : OffShoulderSleeve()
            ' Raglan code 21 calls DrawJacket for Warm Up. For other styles it chooses the
            ' one-piece, two-piece or no-dart raglan by RaglanStyle, and other RaglanStyle values
            ' draw nothing.
            Case 21 ' raglans
                Select Case udtStyle.StyleName
                    Case "Warm Up"
                        DrawJacket()
                    Case Else
                        Select Case udtStyle.RaglanStyle
                            Case 1 : RaglanOnePieceSleeve()
                            Case 2 : RaglanTwoPieceSleeve()
                            Case 3 : RaglanNoDartSleeve()
                        End Select
                End Select
            ' Codes 22, 23 and 24 dispatch by garment type in the same way, with type 4 going to
            ' DrawJacket. Type 5 draws nothing.
            Case 22
                Select Case giGarmentType
                    Case 4 : DrawJacket()
                    Case 2 : DrawBlouse()
                    Case 5
                    Case 3 : DrawDressBodice()
                End Select
            Case 23
                Select Case giGarmentType
                    Case 3 : DrawDressBodice()
                    Case 5
                    Case 4 : DrawJacket()
                    Case 2 : DrawBlouse()
                End Select
            Case 24
                Select Case giGarmentType
                    Case 3 : DrawDressBodice()
                    Case 5
                    Case 4 : DrawJacket()
                    Case 2 : DrawBlouse()
                End Select
            Case 25 : RuffleSleeve()
            Case 37 : ShortFlangeSleeve()
            Case 36 : SlitSleeve()
            ' Code 1 draws an armhole facing instead of a sleeve. Type 2 uses a bound facing for
            ' neckline 20, back neckline 8, styles T1102-C and T1101-C, or FDarts 11. Otherwise it
            ' uses the sheath facing, except for Pinafore Vest, which gets none.
            Case 1
                Select Case giGarmentType
                    Case 2
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            Select Case udtStyle.StyleName
                                Case "T1102-C", "T1101-C" : BoundArmholeFacing()
                                Case Else
                                    Select Case udtStyle.FDarts
                                        Case 11 : BoundArmholeFacing()
                                        Case Else
                                            If udtStyle.StyleName <> "Pinafore Vest" Then : SheathArmholeFacingFront()
                                            End If
                                    End Select
                            End Select
                        End If
                    Case 3
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            ' Dress type 3 branches on ULength. Length 4 uses a bound facing for
                            ' T1101-C or FDarts 11, length 3 always uses the sheath facing, and
                            ' other lengths use a bound facing only for T1101-C.
                            Select Case udtStyle.ULength
                                Case 4
                                    Select Case udtStyle.StyleName
                                        Case "T1101-C" : BoundArmholeFacing()
                                        Case Else
                                            Select Case udtStyle.FDarts
                                                Case 11 : BoundArmholeFacing()
                                                Case Else : SheathArmholeFacingFront()
                                            End Select
                                    End Select
                                Case 3 : SheathArmholeFacingFront()
                                Case Else
                                    Select Case udtStyle.StyleName
                                        Case "T1101-C" : BoundArmholeFacing()
                                        Case Else : SheathArmholeFacingFront()
                                    End Select
                            End Select
                        End If
                    ' Garment type 4 always gets a bound armhole facing for code 1.
                    Case 4 : BoundArmholeFacing()
                    Case 5
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            Select Case udtStyle.StyleName
                                Case "T1101-C" : BoundArmholeFacing()
                                Case Else : SheathArmholeFacingFront()
                            End Select
                        End If
                    Case 7
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            Select Case udtStyle.StyleName
                                Case "T1101-C" : BoundArmholeFacing()
                                Case Else
                                    Select Case udtStyle.FDarts
                                        Case 11 : BoundArmholeFacing()
                                        Case Else : SheathArmholeFacingFront()
                                    End Select
                            End Select
                        End If
                End Select
        End Select

        ' Sleeve slopers are drawn only for codes above 1. Codes 22, 23, 24 and 27 are skipped,
        ' and so is code 21 for Warm Up. For example, code 21 with style Classic draws the sloper,
        ' but code 1 never does.
        If udtGlobal.ShowSloper Then
            If udtStyle.SleeveStyle > 1 Then
                Select Case udtStyle.SleeveStyle
                    Case 22, 23, 24, 27
                    Case 21
                        If udtStyle.StyleName <> "Warm Up" Then
                            SleeveSloper()
                        End If
                    Case Else
                        SleeveSloper()
                End Select
            End If
        End If
        ' Any positive cuff setting adds a cuff, whatever sleeve code was drawn.
        If udtStyle.SleeveCuff > 0 Then
            DrawSleeveCuff()
        End If
        ' Main canvas becomes active again, so callers such as DrawCBlouse continue drawing on
        ' CAD1 after the sleeve step.
        gActiveCAD = CAD1
    End Sub
    ''' <summary>
    ''' Draws children's swimwear. It writes StrapStyle 1 into udtStyle first, draws the top by
    ''' style name, then draws panties under flag 5 for Bikini or Tankini silhouettes, and adds the
    ''' leotard sloper. It ends with a zoom on the active canvas rather than resetting it.
    ''' </summary>
    Friend Sub DrawCSwimwear()
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()
        udtStyle.StrapStyle = 1

        Select Case udtStyle.StyleName
            Case "W1100-C"
                ' W1100-C sets gdCbIndent to 1 before the knit sheath routines run.
                gdCbIndent = 1
                KnitSheathFront() : KnitSheathBack()
            Case "W1101-C"
                SwimsuitHalterFront() : SwimsuitHalterBack()
                HalterTie()
                ' The tankini skirt is drawn under flag 5. The LStyle text selects midriff,
                ' classic straight or flared (HemlineSweep 2), gathered, or slash-waist pieces.
                giComponentFlag = 5
                Select Case udtStyleText.LStyle
                    Case "Midriff" : TankiniMidriffSkirtFront() : TankiniMidriffSkirtBack()
                    Case "Classic"
                        Select Case udtStyle.HemlineSweep
                            Case 2 : PMVFlaredSkirtFront() : PMVFlaredSkirtBack()
                            Case Else : PMVStraightSkirtFront() : PMVStraightSkirtBack()
                        End Select
                    Case "Gathered" : PMVStraightGatheredSkirt()
                    Case "Slash Waist" : SlashWaistSkirt()
                End Select
            Case "W1102-C" : StringBikini()
        End Select

        ' Panties are drawn under flag 5 only for Bikini or Tankini silhouettes. An unnamed panty
        ' style chooses princess panties when LDarts is 1 or 2, and plain panties otherwise.
        giComponentFlag = 5
        If udtStyleText.Silhouette = "Bikini" Or udtStyleText.Silhouette = "Tankini" Then
            Select Case udtStyleText.PantyStyle
                Case "Thong" : ThongFront()
                Case "Shorty" : Briefs() : BriefsBack()
                Case "String Bikini" : StringBikiniPanties()
                Case Else
                    Select Case udtStyle.LDarts
                        Case 1, 2 : PrincessPantiesFront()
                        Case Else : PantiesFront()
                    End Select
            End Select
        End If
        ' Flag returns to 1 before the sloper step, whether or not any panties were drawn.
        giComponentFlag = 1

        If udtGlobal.ShowSloper Then
            SloperLeotardFront()
        End If
        ' Zooms whichever canvas is active after the sloper step, as DrawCFacing does for the
        ' collar canvas.
        gActiveCAD.ZoomAllTool()
    End Sub
End Module
