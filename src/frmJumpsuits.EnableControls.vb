' Reacts to the neckline and armhole spin edits, the neck reset buttons and the style option tree,
' and sets which settings controls each style shows. Each edit handler does nothing while
' bIsLoading is True; otherwise it writes the control's value into the shared udtSetting
' structure, sets gbNeckFlag or gbArmholeFlag, and calls UpdateStyle to redraw. The tree handler
' stores the chosen node's Tag and its parent's Tag in sNodeText and sRootNode, marks the chosen
' sibling's icon and, for pocket groups, picks a details tab. It then calls SetTreeListOptions,
' EnableStyleTreeOptions and UpdateStyle in that order. EnableControls branches on
' udtStyle.StyleName to hide, disable or enable controls, and for a few styles it overwrites
' udtSetting values and combo texts.
Imports cyneRia.modCreateBlocks
Imports cyneRia.modDXFIO
Imports cyneRia.modFileIO
Imports cyneRia.modGlobals
Imports cyneRia.modLayouts
Imports cyneRia.modStructures

Partial Public Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on a value change, so the back armhole offset is copied into BChestWidth however the
    ''' spin edit is changed. Setting gbArmholeFlag tells the redraw that
    ''' an armhole offset is in effect.
    ''' </summary>
    Private Sub seBArmLeftRight_Click(sender As Object, e As EventArgs) Handles seBArmLeftRight.EditValueChanged

        ' While bIsLoading is True the change is ignored, so values put into the spin edit during
        ' loading neither write udtSetting nor trigger a redraw.
        If bIsLoading = False Then

            udtSetting.BChestWidth = seBArmLeftRight.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

    ''' <summary>
    ''' Zeroes both front neck offsets, in udtSetting and in the two spin edits, then redraws.
    ''' </summary>
    Private Sub btnFNeckReset_Click(sender As Object, e As EventArgs) Handles btnFNeckReset.Click

        If bIsLoading = False Then

            udtSetting.FNeckHeight = 0
            udtSetting.FNeckWidth = 0
            ' When a spin edit's value actually changes, assigning it raises that edit's
            ' EditValueChanged handler. That handler writes 0 into udtSetting, sets gbNeckFlag to
            ' True and redraws, so the flag must be cleared after these assignments, not before.
            seFNeckUpDown.Value = 0
            seFNeckLeftRight.Value = 0
            ' gbNeckFlag is shared by the front and back neck handlers, so it is cleared here
            ' whatever the back offsets hold.
            gbNeckFlag = False
            UpdateStyle()
        End If
    End Sub

    ''' <summary>
    ''' Back-neck counterpart of the front reset: zeroes BNeckHeight and BNeckWidth and their spin
    ''' edits, then clears the shared neck flag after the edits' own change handlers have run.
    ''' </summary>
    Private Sub btnBNeckReset_Click(sender As Object, e As EventArgs) Handles btnBNeckReset.Click

        If bIsLoading = False Then

            udtSetting.BNeckHeight = 0
            udtSetting.BNeckWidth = 0
            seBNeckUpDown.Value = 0
            seBNeckLeftRight.Value = 0
            gbNeckFlag = False
            UpdateStyle()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on any value change of seFNeckUpDown, including one made by the
    ''' reset button. It copies the value into FNeckHeight and marks a neck offset as in effect.
    ''' </summary>
    Private Sub btnFNeckUpDown_Click(sender As Object, e As EventArgs) Handles seFNeckUpDown.EditValueChanged

        If bIsLoading = False Then

            udtSetting.FNeckHeight = seFNeckUpDown.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

    ''' <summary>
    ''' Runs on any value change of seBNeckUpDown and copies it into BNeckHeight; the back reset
    ''' routes through here when it zeroes the edit.
    ''' </summary>
    Private Sub btnBNeckUpDown_Click(sender As Object, e As EventArgs) Handles seBNeckUpDown.EditValueChanged

        If bIsLoading = False Then

            udtSetting.BNeckHeight = seBNeckUpDown.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

    ''' <summary>
    ''' Runs on any value change of seFNeckLeftRight and copies it into FNeckWidth; a non-zero or
    ''' zero value both set gbNeckFlag to True.
    ''' </summary>
    Private Sub btnFNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seFNeckLeftRight.EditValueChanged

        If bIsLoading = False Then

            udtSetting.FNeckWidth = seFNeckLeftRight.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

    ''' <summary>
    ''' Runs on any value change of seBNeckLeftRight and copies it into BNeckWidth before the
    ''' redraw.
    ''' </summary>
    Private Sub btnBNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seBNeckLeftRight.EditValueChanged

        If bIsLoading = False Then

            udtSetting.BNeckWidth = seBNeckLeftRight.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub tvStyleOptions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvStyleOptions.AfterSelect
        Try
            ' Cleared before the loading check, so a root-node selection or a selection made while
            ' loading leaves both fields empty rather than holding the previous option.
            sNodeText = ""
            sRootNode = ""
            If bIsLoading = False Then

                Me.Cursor = Cursors.WaitCursor

                ' Only child nodes act; selecting a group's root node (no Parent) only resets the
                ' cursor.
                If tvStyleOptions.SelectedNode.Parent IsNot Nothing Then

                    ' The Tag values, not the displayed text, are what the pocket check and
                    ' SetTreeListOptions receive.
                    sNodeText = tvStyleOptions.SelectedNode.Tag
                    sRootNode = tvStyleOptions.SelectedNode.Parent.Tag
                    Dim NodeCount = tvStyleOptions.SelectedNode.Parent.GetNodeCount(True)

                    ' Gives every unselected sibling image 1 and the selected one image 2, so
                    ' exactly one option per group is marked. Example: picking the third of four
                    ' options leaves images 1, 1, 2, 1.
                    For i = 0 To NodeCount - 1
                        If tvStyleOptions.SelectedNode.Parent.Nodes(i).IsSelected = False Then
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 1
                        Else
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 2
                        End If
                    Next

                    ' For the lower and upper pocket groups, a real pocket choice opens details
                    ' tab 1 and "No Pocket" returns to tab 0; other groups leave the tab as it is.
                    Select Case sRootNode
                        Case "LPocket", "UPocket"
                            If sNodeText <> "No Pocket" Then
                                tabDetails.SelectedTabPageIndex = 1
                            Else
                                tabDetails.SelectedTabPageIndex = 0
                            End If
                        Case Else

                    End Select

                    ' Gets the group tag, the option tag and the node's position among its
                    ' siblings, and runs before the enabling and redraw calls that follow.
                    SetTreeListOptions(sRootNode, sNodeText, tvStyleOptions.SelectedNode.Index)
                    EnableStyleTreeOptions()

                    UpdateStyle()

                End If

                Me.Cursor = Cursors.Default

            End If
        Catch ex As Exception

            ' Errors are reported through GeneralError with this method's name rather than
            ' rethrown, so a failure in the option calls or the redraw ends the handler quietly.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        Finally

            ' The Finally block runs on every path, including errors and loading, so the tree is
            ' shown again and the wait cursor never stays set.
            tvStyleOptions.Visible = True
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Sets control visibility and enabled state for the current udtStyle.StyleName; a style name
    ''' matching no case changes nothing. Each case sets only the properties it lists, and apart
    ''' from grpYokes for T1102-W no group is made visible here, so the outcome depends on the
    ''' controls' state before the call. Several cases also write udtSetting values and their combo
    ''' texts directly.
    ''' </summary>
    Private Sub EnableControls()

        Select Case udtStyle.StyleName

            ' Hides bodices, collar style, stretch and pockets, and hides details tab 1.
            Case "T1100-W"

                grpBodices.Visible = False
                grpCollarStyle.Visible = False
                grpStretch.Visible = False
                grpPockets.Visible = False
                tabDetails.TabPages(1).PageVisible = False

            ' The only changes are hiding dart and bodice groups and enabling cmbSideWaistPoint;
            ' every other control keeps its prior state.
            Case "T1101-W"
                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                cmbSideWaistPoint.Enabled = True

            ' The only case that makes grpYokes visible, while disabling the front yoke depth and
            ' most waist, hip and extension combos.
            Case "T1102-W"

                grpBodices.Visible = False
                grpStretch.Visible = False
                grpYokes.Visible = True
                cmbFYokeDepth.Enabled = False
                cmbSideWaistPoint.Enabled = False
                cmbSideHipPoint.Enabled = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbHipDepth.Enabled = False
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False
                cmbDartOverride.Enabled = False
                cmbCollarBandWidth.Enabled = True
                cmbButton.Enabled = True

            Case "T1103-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                grpStretch.Visible = False
                cmbButton.Enabled = True
                cmbSideWaistPoint.Enabled = False
                cmbSideHipPoint.Enabled = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbHipDepth.Enabled = False

            ' Hides sleeve settings as well as pockets and collar, and disables both lower dart
            ' lengths rather than hiding the dart groups.
            Case "T1104-W"

                grpCollarStyle.Visible = False
                grpStretch.Visible = False
                grpBodices.Visible = False
                grpPockets.Visible = False
                grpSlvSettings.Visible = False
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                tabDetails.TabPages(1).PageVisible = False

            ' Hides both details tabs along with the neck, arm, shoulder and sleeve groups, and
            ' disables the neck combos that remain visible.
            Case "T1105-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpShoulders.Visible = False
                grpNeckShape.Visible = False
                grpArmShape.Visible = False
                grpSlvSettings.Visible = False
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbBNeckDepth.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False

            Case "T1106-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpShoulders.Visible = False
                grpNeckSettings.Visible = False
                grpNeckShape.Visible = False
                grpArmShape.Visible = False
                cmbSideArmPoint.Enabled = False
                cmbSideWaistPoint.Enabled = False
                cmbSleeveCap.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False

            Case "T1107-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpNeckSettings.Visible = False
                grpNeckShape.Visible = False
                grpSlvSettings.Visible = False
                ' Forces front neck depth 6 and neck width 1 into udtSetting; the combos show them
                ' scaled by udtGlobal.dUnits, so with dUnits = 10 they read "60" and "10".
                udtSetting.FNeckDepth = 6
                cmbFNeckDepth.Text = (6 * udtGlobal.dUnits).ToString
                udtSetting.NeckWidth = 1
                cmbNeckWidth.Text = (1 * udtGlobal.dUnits).ToString
                tabDetails.TabPages(1).PageVisible = False

            Case "T1108-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpNeckSettings.Visible = False
                grpSideseam.Visible = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False
                cmbHipDepth.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False
                ' This and T1109-W, D1101-W, D1102-W, D1103-W and D1108-W also hide the third page
                ' of tabAll.
                tabAll.TabPages(2).PageVisible = False
                ' Only lengths above 10 are reduced, and they drop to 8: 12 becomes 8, while 10 is
                ' kept.
                If udtSetting.FinLength > 10 Then
                    udtSetting.FinLength = 8
                End If

            Case "T1109-W"
                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpNeckSettings.Visible = False
                grpSideseam.Visible = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False
                cmbHipDepth.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False
                tabAll.TabPages(2).PageVisible = False

            Case "T1110-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpSideseam.Visible = False
                grpNeckShape.Visible = False
                grpArmShape.Visible = False
                grpShoulders.Visible = False
                grpBodices.Visible = False
                cmbNeckPoint.Enabled = False
                cmbCfLength.Enabled = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbSleeveCap.Enabled = False
                cmbHipDepth.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False
                ' Sets the sleeve hem circumference to 14; unlike the T1107-W texts, the scaled
                ' value is passed through CInt, so with dUnits = 1.1 the combo shows "15" (15.4
                ' rounded).
                udtSetting.SleeveHemCir = 14
                cmbSleeveHem.Text = CInt(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString

            Case "D1100-W"

                grpStretch.Visible = False
                cmbButton.Enabled = True
                cmbBlousing.Enabled = True
                cmbCuffWidth.Enabled = True

            Case "D1101-W"

                grpStretch.Visible = False
                grpBodices.Visible = False
                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpPockets.Visible = False
                grpShoulders.Visible = False
                cmbSideWaistPoint.Enabled = False
                cmbSideHipPoint.Enabled = False
                cmbHipEase.Enabled = False
                cmbWaistEase.Enabled = False
                cmbFlare.Enabled = True
                cmbHipDepth.Enabled = False
                ' Renames details tab 0 to "Facing" while hiding tab 1; D1103-W does the same.
                tabDetails.TabPages(0).Text = "Facing"
                tabDetails.TabPages(1).PageVisible = False
                tabAll.TabPages(2).PageVisible = False

            Case "D1102-W"

                grpBodices.Visible = False
                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpPockets.Visible = False
                grpShoulders.Visible = False
                grpSideseam.Visible = False
                grpStretch.Visible = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbFlare.Enabled = True
                cmbHipDepth.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False
                tabAll.TabPages(2).PageVisible = False

            Case "D1103-W"

                grpPockets.Visible = False
                grpShoulders.Visible = False
                grpStretch.Visible = False
                grpBodices.Visible = False
                tabDetails.TabPages(0).Text = "Facing"
                tabDetails.TabPages(1).PageVisible = False
                tabAll.TabPages(2).PageVisible = False

            Case "D1104-W"
                grpStretch.Visible = False
                grpBodices.Visible = False
                grpPockets.Visible = False
                tabDetails.TabPages(1).PageVisible = False

            Case "D1105-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpNeckSettings.Visible = False
                grpSideseam.Visible = False
                grpNeckShape.Visible = False
                grpArmShape.Visible = False
                grpShoulders.Visible = False
                tabDetails.TabPages(0).PageVisible = False

            Case "D1106-W"

                grpStretch.Visible = False
                grpPockets.Visible = False
                grpCollarStyle.Visible = False
                ' Enables cmbRaiseWaist and disables sleeve length and hem, while the sleeve
                ' settings group stays as it was.
                cmbRaiseWaist.Enabled = True
                cmbSleeveLength.Enabled = False
                cmbSleeveHem.Enabled = False

            Case "D1107-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpBodices.Visible = False
                grpSideseam.Visible = False
                grpArmShape.Visible = False
                grpShoulders.Visible = False
                cmbSleeveCap.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbHipEase.Enabled = False
                cmbWaistEase.Enabled = False
                cmbHipDepth.Enabled = False
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False
                tabDetails.TabPages(0).PageVisible = False

            Case "D1108-W"

                grpStretch.Visible = False
                grpBodices.Visible = False
                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpNeckSettings.Visible = False
                grpSideseam.Visible = False
                grpNeckShape.Visible = False
                grpArmShape.Visible = False
                grpShoulders.Visible = False
                cmbChestEase.Enabled = False
                cmbWaistEase.Enabled = False
                cmbCfLength.Enabled = False
                cmbHipDepth.Enabled = False
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False
                tabAll.TabPages(2).PageVisible = False

            Case "D1109-W"

                grpDartLengths.Visible = False
                grpDartPosition.Visible = False
                grpBodices.Visible = False
                grpCollarStyle.Visible = False
                grpPockets.Visible = False
                grpSlvSettings.Visible = False
                grpSideseam.Visible = False
                grpNeckShape.Visible = False
                grpArmShape.Visible = False
                grpShoulders.Visible = False
                cmbCfLength.Enabled = False
                cmbNeckPoint.Enabled = False
                tabDetails.TabPages(0).PageVisible = False
                tabDetails.TabPages(1).PageVisible = False

            ' Keeps details tab 0 but hides tab 1, and disables both lower dart lengths, hip depth
            ' and both extensions.
            Case "J1100-W"

                grpStretch.Visible = False
                grpBodices.Visible = False
                grpNeckShape.Visible = False
                grpPockets.Visible = False
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbHipDepth.Enabled = False
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False
                tabDetails.TabPages(1).PageVisible = False

        End Select

    End Sub

End Class
