' The form drives a swimwear style editor with three CAD canvases and a set of option controls
' that all feed shared style and setting records. Load binds the canvases to global CAD
' references, fills the lookup controls, zeroes ease values and renders the style, all under
' bIsLoading so that events fired during setup do not trigger redraws. Most user handlers follow
' one pattern: return while loading, write a value into udtSetting or udtStyle, set an edit flag,
' then call UpdateStyle. Toolbar handlers change screens through the global gsFormFlag, usually
' saving the current flag in gsPrevFormLoadedFlag and unloading or hiding this form before
' ShowForm.
#Region "Imports"
Imports CADEngineCameo.NET
#End Region

Partial Public Class frmSwimwear
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events"

    ''' <summary>
    ''' Full setup runs only when gbHideForm is False. When it is True, only the window sizing,
    ''' chart caption and zoom steps run, so the existing style state is kept. gbHideForm is cleared
    ''' at the end, so the next load does the full setup.
    ''' </summary>
    Private Sub frmESwimwear_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            If gbHideForm = False Then

                ' While bIsLoading is True, the combo, spin, checkbox and tree handlers return at
                ' once, so filling controls here does not start redraws. The Finally block clears
                ' it again, so an exception cannot leave the form ignoring input.
                bIsLoading = True

                Call LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                ' The canvases are published to globals: CAD1 as the active drawing, CAD2 as the
                ' front and CAD3 as the back. gsFormFlag and giComponentFlag identify this form to
                ' the shared code.
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                gsFormFlag = "frmSwimwear"
                giComponentFlag = 1

                Call LoadSwimwearControlArrays()
                Call LoadESwimwearComboBoxes()
                Call LoadStyleComboCounts()
                Call LoadStyleComboOptions()
                Call LoadDrawingSymbolFiles()

                udtSetting.ChestEase = 0
                udtSetting.WaistEase = 0
                udtSetting.HipEase = 0
                udtSetting.CrotchEase = 0

                ' Both flags start False before the first render. The armhole spin handlers set
                ' gbArmholeFlag True, and the armhole reset buttons set it back to False.
                gbArmholeFlag = False
                gbCrotchToolFlag = False

                Call EnableControls()
                Call UpdateStyle()

                ' The preview path is the image folder plus the style name plus ".png". For
                ' example, a style named Tank gives the folder path followed by Tank.png. The
                ' picture is cleared and reloaded only if that file exists, otherwise the designer
                ' image stays.
                sImagePath = GetImageFilePath()
                sImageName = sImagePath & udtStyle.StyleName & ".png"

                If IO.File.Exists(sImageName) = True Then
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If

                ' An empty description leaves the text box as it was. Selecting the first node
                ' raises AfterSelect, but that handler returns because bIsLoading is still True.
                If udtStyle.Description <> "" Then txtStyleDescription.Text = udtStyle.Description
                tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)

                grpPic.Text = "Style: " & udtStyle.StyleName

                bIsLoading = False

            End If

            ' Displays narrower than 1200 get a maximized window with no control box. This check
            ' runs on both the full path and the reshow path.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            txtChartName.Caption = "Chart Name: " & udtMeas.ChartName

            frmMain.Cursor = Cursors.Default
            gbHideForm = False

            ' The zoom calls run on both load paths, after the window state has been decided.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)

        Catch ex As Exception
            ' The procedure name is taken by reflection for the error report. The Finally block
            ' then restores both cursors.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Resize re-zooms five canvases, including CADSleeve and CADCollar, which Load does not zoom.
    ''' </summary>
    Private Sub frmESwimwear_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CAD1.DelayZoomAllTool(50)
        CADSleeve.DelayZoomAllTool(50)
        CADCollar.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

#End Region

#Region "User Events"

    'All combo boxes on form have changed to one subroutine
    Private Sub ComboBoxes(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged, _
        cmbShoulderHeight.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged, cmbStretch.SelectedIndexChanged, _
        cmbLength.SelectedIndexChanged, cmbCrotchWidth.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged, _
        cmbFlare.SelectedIndexChanged, cmbStrapWidth.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, _
        cmbFNeckDepth.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbArmhole.SelectedIndexChanged, _
        cmbNeckPoint.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbRaiseWaist.SelectedIndexChanged, _
        cmbCbExtension.SelectedIndexChanged, cmbCfExtension.SelectedIndexChanged, cmbPantyStretch.SelectedIndexChanged

        ' One handler serves every combo. It passes the control's name and displayed text to
        ' ComboBoxSelected, which decides what changes. The sender must be a ComboBoxEdit, or the
        ' CType cast throws.
        If bIsLoading = False Then

            Dim sControlName As String = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Name
            Dim sValue As String = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Text

            Call ComboBoxSelected(sControlName, sValue)

        End If

    End Sub

    Private Sub chkCrotchPanel_CheckedChanged(sender As Object, e As EventArgs) Handles chkCrotchPanel.CheckedChanged

        If bIsLoading = False Then
            ' The checkbox writes the style flag directly and redraws without setting any edit
            ' flag.
            udtStyle.CrotchPanel = chkCrotchPanel.Checked
            Call UpdateStyle()
        End If

    End Sub

    'Reset the front arm adjustments
    Private Sub btnFArmReset_Click(sender As Object, e As EventArgs) Handles btnFArmReset.Click

        If bIsLoading = False Then

            ' Stored values are zeroed before the spin edits are reset.
            udtSetting.FChestLevel = 0
            udtSetting.FChestWidth = 0

            ' If a spin edit was non-zero, setting it to 0 raises its EditValueChanged handler.
            ' That handler writes 0, sets gbArmholeFlag True and redraws. The flag is then forced
            ' False before the final UpdateStyle.
            seFArmUpDown.Value = 0
            seFArmLeftRight.Value = 0

            'Recalculations and redraw
            gbArmholeFlag = False
            Call UpdateStyle()

        End If

    End Sub

    'Reset the back arm adjustments
    Private Sub btnBArmReset_Click(sender As Object, e As EventArgs) Handles btnBArmReset.Click

        If bIsLoading = False Then

            udtSetting.BChestLevel = 0
            udtSetting.BChestWidth = 0

            seBArmUpDown.Value = 0
            seBArmLeftRight.Value = 0

            'Recalculations and redraw
            gbArmholeFlag = False
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for up/down adjustments for front armhole 
    Private Sub seFArmUpDown_Click(sender As Object, e As EventArgs) Handles seFArmUpDown.EditValueChanged

        If bIsLoading = False Then

            ' The spin value is read when it changes, and the redraw follows at once.
            udtSetting.FChestLevel = seFArmUpDown.Value
            ' Each spin change is stored at once, marks the armhole as edited and redraws. The
            ' other three armhole spins work the same way.
            gbArmholeFlag = True
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for left/right adjustments for front armhole 
    Private Sub seFArmLeftRight_Click(sender As Object, e As EventArgs) Handles seFArmLeftRight.EditValueChanged

        If bIsLoading = False Then

            udtSetting.FChestWidth = seFArmLeftRight.Value
            gbArmholeFlag = True
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for up/down adjustments for back armhole 
    Private Sub seBArmUpDown_Click(sender As Object, e As EventArgs) Handles seBArmUpDown.EditValueChanged

        If bIsLoading = False Then

            udtSetting.BChestLevel = seBArmUpDown.Value
            gbArmholeFlag = True
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for left/right adjustments for back armhole 
    Private Sub seBArmLeftRight_Click(sender As Object, e As EventArgs) Handles seBArmLeftRight.EditValueChanged

        If bIsLoading = False Then

            udtSetting.BChestWidth = seBArmLeftRight.Value
            gbArmholeFlag = True
            Call UpdateStyle()

        End If

    End Sub

    'Reset the front neck adjustments
    Private Sub btnFNeckReset_Click(sender As Object, e As EventArgs) Handles btnFNeckReset.Click

        If bIsLoading = False Then

            ' This reset works like the arm reset, but uses gbNeckFlag. Non-zero spins re-fire
            ' their neck handlers before the flag is forced False.
            udtSetting.FNeckHeight = 0
            udtSetting.FNeckWidth = 0

            seFNeckUpDown.Value = 0
            seFNeckLeftRight.Value = 0

            gbNeckFlag = False
            Call UpdateStyle()

        End If

    End Sub

    'Reset the back neck adjustments
    Private Sub btnBNeckReset_Click(sender As Object, e As EventArgs) Handles btnBNeckReset.Click

        If bIsLoading = False Then

            udtSetting.BNeckHeight = 0
            udtSetting.BNeckWidth = 0

            seBNeckUpDown.Value = 0
            seBNeckLeftRight.Value = 0

            gbNeckFlag = False
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for up/down adjustments for front neck 
    Private Sub btnFNeckUpDown_Click(sender As Object, e As EventArgs) Handles seFNeckUpDown.EditValueChanged

        If bIsLoading = False Then

            udtSetting.FNeckHeight = seFNeckUpDown.Value
            ' Each neck spin writes one height or width value, marks the neck as edited and
            ' redraws.
            gbNeckFlag = True
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for up/down adjustments for back neck 
    Private Sub btnBNeckUpDown_Click(sender As Object, e As EventArgs) Handles seBNeckUpDown.EditValueChanged

        If bIsLoading = False Then

            udtSetting.BNeckHeight = seBNeckUpDown.Value
            gbNeckFlag = True
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for left/right adjustments for front neck 
    Private Sub btnFNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seFNeckLeftRight.EditValueChanged

        If bIsLoading = False Then

            udtSetting.FNeckWidth = seFNeckLeftRight.Value
            gbNeckFlag = True
            Call UpdateStyle()

        End If

    End Sub

    'spin edit for left/right adjustments for back neck 
    Private Sub btnBNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seBNeckLeftRight.EditValueChanged

        If bIsLoading = False Then

            udtSetting.BNeckWidth = seBNeckLeftRight.Value
            gbNeckFlag = True
            Call UpdateStyle()

        End If

    End Sub

#End Region

#Region "CAD1 Events"

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent

        ' Object selection on CAD1 collects lengths only while gbSaveClickedFlag is set. Otherwise
        ' selecting does nothing here.
        If gbSaveClickedFlag = True Then
            Call GetSelectedLengths()
        End If

    End Sub

#End Region

#Region "Tool Bar Events"

    Private Sub tbCatalog_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCatalog.ItemClick

        ' Catalog disposes this form outright and does not record gsPrevFormLoadedFlag, unlike the
        ' other navigation handlers.
        Me.Dispose()
        gsFormFlag = "frmCatalog"
        Call ShowForm()

    End Sub

    Private Sub btnChart_ItemClick(sender As Object, e As EventArgs) Handles tbCharts.ItemClick

        ' Charts, Defaults and Home all record the current form and unload this one before showing
        ' the target.
        gsPrevFormLoadedFlag = gsFormFlag
        Call UnloadForm()

        gsFormFlag = "frmMeasure"
        Call ShowForm()

    End Sub

    Private Sub tbDecimal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbDecimal.ItemClick
        ' Decimal and Ease open modally over this form without changing gsFormFlag.
        Call frmDecimal.ShowDialog()
    End Sub

    Private Sub btnDefaults_ItemClick(sender As Object, e As EventArgs) Handles tbDefaults.ItemClick

        gsPrevFormLoadedFlag = gsFormFlag
        Call UnloadForm()

        gsFormFlag = "frmDefaults"
        Call ShowForm()

    End Sub

    Private Sub btnEaseChart_ItemClick(sender As Object, e As EventArgs) Handles tbEase.ItemClick
        Call frmEase.ShowDialog()
    End Sub

    Private Sub btnFullScreen_ItemClick(sender As Object, e As EventArgs) Handles tbFullScreen.ItemClick

        ' Full screen hides this form. gActiveCAD is redirected only after ShowForm, so later
        ' drawing targets the full-screen canvas.
        gsPrevFormLoadedFlag = gsFormFlag
        Call HideForm()

        gsFormFlag = "frmFullScreen"
        Call ShowForm()
        gActiveCAD = frmFullScreen.CADAll

    End Sub

    Private Sub btnGuideSheet_ItemClick(sender As Object, e As EventArgs) Handles tbGuideSheet.ItemClick

        Dim lWidth As Long = 0
        Dim lHeight As Long = 0

        ' DoEvents lets pending UI work finish before the front and back canvases are saved.
        ' lWidth and lHeight are passed as 0.
        Call Application.DoEvents()

        sImageName = gsSystemPath & "\Contents\Images\Temp_Front.png"
        ' Each temp image is skipped if the file is in use, so the guide sheet may show an older
        ' picture.
        If FileInUse(sImageName) = False Then CAD2.SaveBitmap(sImageName, lWidth, lHeight)
        sImageName = gsSystemPath & "\Contents\Images\Temp_Back.png"
        If FileInUse(sImageName) = False Then CAD3.SaveBitmap(sImageName, lWidth, lHeight)

        gsPrevFormLoadedFlag = gsFormFlag
        Call HideForm()

        gsFormFlag = "frmGuideSheet"
        ' The guide sheet is opened directly as an MDI child of frmMain rather than through
        ' ShowForm.
        frmGuideSheet.MdiParent = frmMain
        frmGuideSheet.Show()

    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles tbHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles tbHome.ItemClick

        gsPrevFormLoadedFlag = gsFormFlag
        Call UnloadForm()

        gsFormFlag = "frmWelcome"
        Call ShowForm()

    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles tbSave.ItemClick

        gsPrevFormLoadedFlag = gsFormFlag
        ' Save and Print hide rather than unload, so the style state survives for the return.
        Call HideForm()

        gsFormFlag = "frmSave"
        Call ShowForm()

    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As EventArgs) Handles tbPrint.ItemClick

        gsPrevFormLoadedFlag = gsFormFlag
        Call HideForm()

        gsFormFlag = "frmPrint"
        Call ShowForm()

    End Sub

#End Region

#Region "TreeView Style Options"

    Private Sub tvStyleOptions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvStyleOptions.AfterSelect

        Try

            ' sNodeText is cleared on every selection, so a top-level node leaves it empty.
            sNodeText = ""

            If bIsLoading = False Then

                Cursor = Cursors.WaitCursor
                ' The tree is hidden while it updates. The Finally block makes it visible again
                ' and restores the cursor even on error.
                tvStyleOptions.Visible = False

                'checks for sub nodes with no parent
                If tvStyleOptions.SelectedNode.Parent IsNot Nothing Then

                    'get all the new option settings and paint images for the ones selected
                    sNodeText = tvStyleOptions.SelectedNode.Tag

                    ' Only child nodes act, and selecting a top-level node changes nothing. The
                    ' parent's Tag names the option group.
                    Dim sTag As String = tvStyleOptions.SelectedNode.Parent.Tag
                    Dim lNodeCount As Integer = tvStyleOptions.SelectedNode.Parent.GetNodeCount(True)

                    ' Image 2 marks the selected sibling and image 1 marks the others. For
                    ' example, picking the third of four siblings gives 1, 1, 2, 1.
                    For i = 0 To lNodeCount - 1

                        If tvStyleOptions.SelectedNode.Parent.Nodes(i).IsSelected = False Then
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 1
                        Else
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 2
                        End If

                    Next i

                    ' The group tag, the chosen node's tag and its position are stored as the
                    ' style option. Then the dependent options are enabled and the style is
                    ' redrawn, in that order.
                    Call SetTreeListOptions(sTag, sNodeText, tvStyleOptions.SelectedNode.Index)
                    Call EnableStyleTreeOptions(sTag)
                    Call UpdateStyle()

                End If

                Cursor = Cursors.Default

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            tvStyleOptions.Visible = True
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
