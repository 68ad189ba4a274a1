' Draws the front facing or front lining piece for a women's garment, picking one drawing routine
' from the collar style, garment type, style name, lining choice, front dart setting and closure
' code held in udtStyle. DrawFacing first clears the body-side globals and points gActiveCAD at
' CADCollar, which is swapped for CAD1 when the print, full-screen or save form is active. It also
' sets giComponentFlag to 2. It then runs the nested Select Case tree, which calls at most one
' facing or lining routine and sometimes an extra back neckline facing. Afterwards it builds
' blocks on the collar surface when a collar style is set, zooms that surface, and restores
' gActiveCAD to CAD1 and giComponentFlag to 1. All of this state is shared with the called
' routines through module-level globals, so the set-up has to come before the dispatch and the
' restore has to come last.
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.XtraPrinting.Native.ExportOptionsPropertiesNames
Imports DevExpress.XtraPrinting.Native
Imports cyneRia.clsExtensions
Imports DevExpress.XtraRichEdit.Model

Partial Module modPatternsWomen

    ''' <summary>
    ''' Reads udtStyle, gsFormFlag and giGarmentType and writes only globals (giFBodySide,
    ''' giBBodySide, CADCollar, gActiveCAD, giComponentFlag), so udtStyle must already hold the
    ''' current style before this is called.
    ''' </summary>
    Friend Sub DrawFacing()

        'do the front

        Select Case udtStyle.CollarStyle
            ' For these collar styles the routine does nothing at all: no facing is drawn, no zoom
            ' happens, and gActiveCAD and giComponentFlag keep whatever values they had on entry.
            Case 9, 11, 24, 26, 27, 28, 29

            Case Else

            ' Both side indicators are zeroed before any drawing routine runs, so a value left
            ' over from an earlier draw does not carry into this one.
            giFBodySide = 0
            giBBodySide = 0

            ' When output goes to the print, full-screen or save form, CADCollar is set to CAD1,
            ' so the facing, the blocks and the zoom below all act on CAD1 instead of the separate
            ' collar surface. CADCollar is not set back afterwards.
            If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" _
                Or gsFormFlag = "frmSave" Then CADCollar = CAD1

            ' gActiveCAD is set before the dispatch so that routines drawing through gActiveCAD
            ' target the collar surface, and giComponentFlag 2 marks this as the collar/facing
            ' component until it is reset to 1 at the end.
            gActiveCAD = CADCollar
            giComponentFlag = 2

            ' Garment types other than 2, 3, 4, 5 and 7 match no case and draw nothing, but they
            ' still reach the block-building and zoom steps below.
            Select Case giGarmentType

                Case 2
                    Select Case udtStyle.StyleName
                        Case "T1101-W", "T1103-W", "T1104-W"
                            ' FDarts 0 picks the no-dart neckline facing and any other value picks
                            ' the sheath facing. For example, FDarts 3 with UClosure 1 calls
                            ' SheathNecklineFacings.
                            Select Case udtStyle.FDarts
                                Case 0
                                ' The repeated guard skips the facing whenever UClosure is 7 or 8.
                                ' With UClosure 7 the first comparison is False, so the whole
                                ' condition is False and nothing is drawn for this branch.
                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case Else
                                    If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                    Then modNecklineFacings.SheathNecklineFacings()
                            End Select

                        Case "T1101-M"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then modNecklineFacings.ShirtNecklineFacings()

                        ' These styles draw the classic vest lining with no closure check, so
                        ' closures 7 and 8 still produce it.
                        Case "T1103-M", "T1104-C"
                            Call ClassicVestLiningFront()
                        Case "D1101-W"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call TieTopFacingFront()

                    End Select

                Case 3

                    Select Case udtStyle.StyleName
                        Case "D1101-W", "D1101-C"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call TieTopFacingFront()

                        Case "D1103-W"
                            ' Under this garment type, closures 4 and 6 go to the plain strapless
                            ' facing, as under types 5 and 7.
                            Select Case udtStyle.UClosure
                                ' Unlike the guarded branches, closures 7 and 8 are not skipped
                                ' here; they take the closure variant together with 1 to 3. Values
                                ' outside 0 to 8 match neither case and draw nothing.
                                Case 1, 2, 3, 7, 8

                                Call StraplessSheathFacingFrontClosure()
                                Case 0, 4, 5, 6

                                    Call StraplessSheathFacingFront()
                            End Select

                        ' T1107-W draws no front facing under this garment type.
                        Case "T1107-W"

                        ' Every other type 3 style name, including ones not listed anywhere, gets
                        ' the sheath neckline facing unless the closure is 7 or 8.
                        Case Else

                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call SheathNecklineFacings

                    End Select

                Case 4

                    Select Case udtStyle.StyleName
                        Case "J1101-M"
                            ' Lining 1 means a neckline facing and Lining 2 a full lining; any
                            ' other Lining value draws nothing for this style.
                            Select Case udtStyle.Lining
                                Case 1

                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.ShirtNecklineFacings()

                                Case 2
                                    Call JacketLiningNoDartsFront()
                                    If udtStyle.CollarStyle = 26 Then Call NotchedUpperCollar(0)
                            End Select

                        Case "J1101-W", "J1102-W", "J1103-W"

                            Select Case udtStyle.Lining

                                Case 1
                                    Select Case udtStyle.FDarts
                                        Case 0
                                        If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                        Then modNecklineFacings.NoDartNecklineFacings()

                                        Case Else
                                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                            Then modNecklineFacings.SheathNecklineFacings()
                                    End Select

                                Case 2
                                    ' With Lining 2, FDarts maps as follows: 0 gives the no-dart
                                    ' lining, 1 to 7 the darted lining, 8, 9, 12 and 13 the
                                    ' shoulder princess lining, 11 the gathers lining and 10 the
                                    ' panel lining. For example, FDarts 12 calls
                                    ' JacketLiningShoulderPrincessFront, while FDarts 14 or a
                                    ' negative value draws nothing.
                                    Select Case udtStyle.FDarts
                                        Case 0
                                            Call JacketLiningNoDartsFront()
                                        Case 1, 2, 3, 4, 5, 6, 7
                                            Call JacketLiningFront()

                                        Case 8, 9, 12, 13
                                            Call JacketLiningShoulderPrincessFront()
                                        Case 11

                                            Call JacketLiningGathersFront()

                                        Case 10
                                            Call LiningPanelStyleFront()
                                    End Select

                            End Select
                        ' In this and the following jacket styles, Lining 1 draws a no-dart facing
                        ' and ignores FDarts, while Lining 2 draws a style-specific lining without
                        ' the closure guard.
                        Case "Trench Coat", "J1104-W"
                            Select Case udtStyle.Lining
                                Case 1

                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case 2
                                    Call JacketLiningNoDartsFront()
                            End Select

                        Case "Box", "J1105-W"
                            Select Case udtStyle.Lining
                                Case 1

                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case 2
                                    Call BoxJacketLiningFront()
                            End Select

                        Case "Panel"
                            Select Case udtStyle.Lining
                                Case 1
                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case 2
                                    Call PanelJacketLiningFront()
                            End Select

                        ' Swing styles split on FDarts only for the facing; their lining is the
                        ' gathers lining whatever FDarts holds.
                        Case "Swing", "Yoked Swing"
                            Select Case udtStyle.Lining
                                Case 1
                                    Select Case udtStyle.FDarts
                                        Case 0
                                        If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                        Then modNecklineFacings.NoDartNecklineFacings()

                                        Case Else
                                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                            Then modNecklineFacings.SheathNecklineFacings()
                                    End Select

                                Case 2
                                    Call JacketLiningGathersFront()
                            End Select
                        Case "Dolman", "J1106-W"
                            Select Case udtStyle.Lining
                                Case 1
                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case 2
                                    Call LiningDolmanShoulderPrincessFront()
                            End Select

                        Case "Kimono"
                            Select Case udtStyle.Lining
                                Case 1
                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case 2
                                    Call LiningKimonoShoulderPrincessFront()
                            End Select

                        Case "Peplum", "Cropped"
                            Select Case udtStyle.Lining
                                Case 1

                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.SheathNecklineFacings()

                                Case 2
                                    ' Case Else here takes FDarts 1 to 7, 10 and anything above
                                    ' 13, so the plain peplum lining is the fallback for every
                                    ' value not listed.
                                    Select Case udtStyle.FDarts
                                        Case 0

                                        Call LiningPeplumNoDartsFront()

                                        Case 8, 9, 12, 13

                                        Call LiningPeplumShoulderPrincessFront()
                                        Case 11
                                            Call LiningPeplumGathersFront()
                                        Case Else
                                            Call LiningPeplumFront()
                                    End Select
                            End Select
                        ' Weskit ignores Lining and always draws a facing chosen by FDarts,
                        ' subject to the closure guard.
                        Case "Weskit"
                            Select Case udtStyle.FDarts
                                Case 0
                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case Else
                                    If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                    Then modNecklineFacings.SheathNecklineFacings()
                            End Select

                        Case "Cape"
                            Select Case udtStyle.Lining
                                Case 1

                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                 Then modNecklineFacings.NoDartNecklineFacings
                                Case 2
                                    Call CapeLining()
                            End Select

                        Case "Capelet"
                            Select Case udtStyle.Lining
                                Case 1

                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()
                                Case 2
                                    Call CapeletLining()
                            End Select

                        ' These styles use the no-dart facing whatever FDarts or Lining holds.
                        Case "Jeans", "Warm Up", "Swing Cape", "Raglan"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then modNecklineFacings.NoDartNecklineFacings()

                        Case "Oversized"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then modNecklineFacings.ShirtNecklineFacings()

                    End Select

                ' Type 5 handles its own list of style names; a name not listed here draws
                ' nothing.
                Case 5
                    Select Case udtStyle.StyleName

                        Case "Classic", "T1101-W", "Sleeveless", "Raglan", "Dolman",
                        "Kimono", "Jumper", "Asian"
                            Select Case udtStyle.FDarts
                                Case 0

                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case Else
                                    If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                    Then modNecklineFacings.SheathNecklineFacings()
                            End Select
                        Case "Sundress"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call SundressSheathFacingFront()
                        Case "Halter"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call HalterSheathFacingFront()
                        Case "Coveralls"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then modNecklineFacings.NoDartNecklineFacings()

                        Case "Straight Arm"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then modNecklineFacings.ShirtNecklineFacings()

                        Case "D1101-W"

                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call TieTopFacingFront()

                        Case "Off Shoulder"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call SheathOffShoulderFacingFront()
                        ' Same closure split as under type 3: closures 7 and 8 take the closure
                        ' variant and are not skipped.
                        Case "D1103-W"
                            Select Case udtStyle.UClosure
                                Case 1, 2, 3, 7, 8
                                    Call StraplessSheathFacingFrontClosure()
                                Case 0, 4, 5, 6
                                    Call StraplessSheathFacingFront()
                            End Select

                    End Select

                ' Type 7 accepts a longer list of style names for the dart-dependent facing; names
                ' outside every case draw nothing.
                Case 7
                    Select Case udtStyle.StyleName
                        Case "Classic", "T1101-W", "Sleeveless", "Yoked", "Raglan",
                            "Dolman", "Kimono", "Jumper", "Belted", "Tent", "Inset Yoke", "Slant Seam",
                            "Asian"
                            Select Case udtStyle.FDarts
                                Case 0
                                If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                Then modNecklineFacings.NoDartNecklineFacings()

                                Case Else
                                    If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                                    Then modNecklineFacings.SheathNecklineFacings()
                            End Select
                        Case "D1103-W"
                            Select Case udtStyle.UClosure
                                Case 1, 2, 3, 7, 8
                                    Call StraplessSheathFacingFrontClosure()
                                Case 0, 4, 5, 6
                                    Call StraplessSheathFacingFront()
                            End Select
                        Case "Sundress"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call SundressSheathFacingFront()
                        Case "Halter"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call HalterSheathFacingFront()
                        Case "Casual", "Oversized", "Caftan"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call ShirtNecklineFacings()

                        ' Criss Cross ignores the closure code, picks the no-dart or darted
                        ' variant from FDarts, and then adds the back neckline facing in the same
                        ' pass.
                        Case "Criss Cross"
                            Select Case udtStyle.FDarts
                                Case 0
                                    Call SheathCrissCrossNoDartsFacingFront()
                                Case Else
                                    Call SheathCrissCrossFacingFront()
                            End Select
                            Call BackNecklineFacings()

                        ' One Shoulder draws no facing.
                        Case "One Shoulder"

                        Case "D1101-W"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call TieTopFacingFront()

                        Case "Off Shoulder"
                            If udtStyle.UClosure <> 7 And udtStyle.UClosure <> 8 _
                            Then Call SheathOffShoulderFacingFront()

                        ' Pleated draws its facing regardless of closure and, like Criss Cross,
                        ' follows it with the back neckline facing.
                        Case "Pleated"
                            Call SheathStitchedPleatsFacingFront()
                            Call BackNecklineFacings()

                    End Select

            End Select

            ' Blocks are built only when a collar style is set. gActiveCAD is set to CADCollar
            ' again just before CreateBlocks, so the blocks are made on the collar surface even if
            ' a drawing routine changed gActiveCAD.
            If udtStyle.CollarStyle > 0 Then
                gActiveCAD = CADCollar
                Call CreateBlocks(gActiveCAD)


                ' The count is read after CreateBlocks, and NonOverlapSymbols(1) runs only when
                ' more than one symbol definition exists. A count of 1 leaves the single piece as
                ' it is, while a count of 3 triggers the call.
                Dim A As Long = CADCollar.GetSymbolDefinitionCount
                If A > 1 Then Call CADCollar.NonOverlapSymbols(1)

            End If
            ' The zoom runs for every path that gets past the collar-style filter, including
            ' collar style 0 and paths that drew nothing.
            Call CADCollar.ZoomAllTool()

            ' Restoring gActiveCAD to CAD1 and giComponentFlag to 1 hands control back to the main
            ' drawing surface. It must stay after the zoom and block steps, which rely on the
            ' collar settings.
            gActiveCAD = CAD1
            giComponentFlag = 1

        End Select

    End Sub


End Module
