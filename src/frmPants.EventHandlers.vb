' Handles the pants pattern screen's events. Load points the shared CAD globals at this form's
' drawings, fills the option controls and style image, then draws through UpdateStyle. Input
' handlers mostly write a value into the shared udtStyle or udtSetting records and call
' UpdateStyle to redraw; the bIsLoading flag keeps them quiet while controls are filled in code.
' Toolbar handlers navigate by saving gsFormFlag into gsPrevFormLoadedFlag, unloading or hiding
' this form, setting gsFormFlag to the target and then calling ShowForm.
Imports CADEngine.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab

Partial Public Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

#Region "   '******** LOAD EVENTS & SUBROUTINES ************'"

    ''' <summary>
    ''' When gbHideForm is True the whole setup block is skipped and only the window sizing, chart
    ''' caption and zoom run. The flag is cleared near the end, so the next load does the full
    ''' setup.
    ''' </summary>
    Private Sub frmEPants_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            If gbHideForm = False Then
                ' Raised before any control is filled so that ComboBoxes, the crotch editors and
                ' the tree handler ignore the change events fired by that filling.
                bIsLoading = True

                LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                ' These globals must point at this form's drawings before UpdateStyle runs,
                ' because the shared drawing and zoom code goes through them.
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                gsFormFlag = "frmPants"

                ' Both values are set before the Load calls and UpdateStyle that follow.
                ' giGarmentType is also passed later to DefaultSettingsHTML.
                giGarmentType = 6
                giComponentFlag = 5
                LoadPantsControlArrays()
                LoadStyleComboCounts()
                LoadStyleComboOptions()
                LoadEPantsComboBoxes()
                LoadEEaseComboBoxes()
                LoadDrawingSymbolFiles()

                'SET THE IMAGE
                sImagePath = GetImageFilePath()
                ' The style image is the image folder plus the style name plus ".png". If no such
                ' file exists, the picture box is left unchanged.
                sImageName = sImagePath & udtStyle.StyleName & ".png"

                If IO.File.Exists(sImageName) Then
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If

                'CHANGE THE GROUPBOX TEXT FROM THE STYLE DETAILS TO THE STYLE NAME
                tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
                grpPic.Text = "Style: " & udtStyle.StyleName
                txtStyleDescription.Text = udtStyle.Description

                EnableControls()
                UpdateStyle()
                bIsLoading = False
            End If

            ' On a display narrower than 1200 the form is maximized and its control box removed.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            txtChartName.Caption = "Chart Name: " & udtMeas.ChartName

            frmMain.Cursor = Cursors.Default
            gbHideForm = False

            ' Each drawing is queued for a zoom to its extents, using the same delay argument as
            ' the Resize handler.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
        Catch ex As Exception
            ' Errors are reported under this method's name. Finally then clears bIsLoading and
            ' both cursors, so a failed load still leaves the form responsive.
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Unlike Load, this also rezooms the two pocket drawings.
    ''' </summary>
    Private Sub frmEPants_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CAD1.DelayZoomAllTool(50)
        CADUPocket.DelayZoomAllTool(50)
        CADLPocket.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub
    ''' <summary>
    ''' One handler serves every option combo box. The control's name and current text go to
    ''' ComboBoxSelected, so the Name property acts as the key, and renaming a control changes what
    ''' that routine receives.
    ''' </summary>
    Private Sub ComboBoxes(sender As System.Object, e As System.EventArgs) _
        Handles cmbWaistband.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbPanelWidth.SelectedIndexChanged,
                cmbKneeDepth.SelectedIndexChanged, cmbKneeWidth.SelectedIndexChanged, cmbHemCir.SelectedIndexChanged, cmbLength.SelectedIndexChanged,
                cmbHipDepth.SelectedIndexChanged, cmbBCrotchExt.SelectedIndexChanged, cmbFCrotchExt.SelectedIndexChanged, cmbHipShape.SelectedIndexChanged,
                cmbSsDrop.SelectedIndexChanged, cmbLowWaist.SelectedIndexChanged, cmbCbDrop.SelectedIndexChanged, cmbCfDrop.SelectedIndexChanged, cmbSsMove.SelectedIndexChanged,
                cmbYokeDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged,
                cmbSeams.SelectedIndexChanged, cmbStretch.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged,
                cmbFlare.SelectedIndexChanged, cmbBDartPosition.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged, cmbBLDartLength.SelectedIndexChanged,
                cmbFLDartLength.SelectedIndexChanged, cmbPointDepth.SelectedIndexChanged, cmbCuffWidth.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged,
                cmbGodetHeight.SelectedIndexChanged, cmbUPocketWidth.SelectedIndexChanged, cmbUPocketHeight.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged,
                cmbPktBag.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbLPocketWidth.SelectedIndexChanged
        Dim sComboBoxName, sComboBoxText As String

        If bIsLoading = False Then
            sComboBoxName = CType(sender, ComboBoxEdit).Name
            sComboBoxText = CType(sender, ComboBoxEdit).Text
            ComboBoxSelected(sComboBoxName, sComboBoxText)
        End If
    End Sub
#End Region

#Region "   '******** BUTTON EVENTS & SUBROUTINES ************'"

    ''' <summary>
    ''' Setting the spin editors to 0 fires their EditValueChanged handlers, which store 0, set
    ''' gbCrotchToolFlag to True and redraw. The flag is therefore cleared only after those writes,
    ''' so the final state is "not manually adjusted" before the last redraw.
    ''' </summary>
    Private Sub btnFPantReset_Click(sender As Object, e As System.EventArgs) Handles btnFPantReset.Click
        If bIsLoading = False Then
            udtSetting.FCrotchHeight = 0
            udtSetting.FCrotchWidth = 0

            seFPantUpDown.Value = 0
            seFPantLeftRight.Value = 0

            gbCrotchToolFlag = False
            UpdateStyle()
        End If
    End Sub
    ''' <summary>
    ''' Same reset as the front, applied to the back crotch offsets and editors.
    ''' </summary>
    Private Sub btnBPantReset_Click(sender As Object, e As System.EventArgs) Handles btnBPantReset.Click
        If bIsLoading = False Then
            udtSetting.BCrotchHeight = 0
            udtSetting.BCrotchWidth = 0

            seBPantUpDown.Value = 0
            seBPantLeftRight.Value = 0

            gbCrotchToolFlag = False
            UpdateStyle()
        End If
    End Sub
    ''' <summary>
    ''' The spin editors are wired to value change, so a typed or keyed value is stored too.
    ''' Setting Value in the reset handlers therefore also writes back to udtSetting.
    ''' </summary>
    Private Sub btnFPantUpDown_Click(sender As System.Object, e As System.EventArgs) Handles seFPantUpDown.EditValueChanged
        If bIsLoading = False Then
            udtSetting.FCrotchHeight = seFPantUpDown.Value
            ' Any editor change marks the crotch as manually adjusted before the redraw.
            gbCrotchToolFlag = True
            UpdateStyle()
        End If
    End Sub
    ''' <summary>
    ''' Same as the front height handler, but stores the back crotch height.
    ''' </summary>
    Private Sub btnBPantUpDown_Click(sender As System.Object, e As System.EventArgs) Handles seBPantUpDown.EditValueChanged
        If bIsLoading = False Then
            udtSetting.BCrotchHeight = seBPantUpDown.Value
            gbCrotchToolFlag = True
            UpdateStyle()
        End If
    End Sub
    ''' <summary>
    ''' Stores the front crotch horizontal offset and marks the crotch as manually adjusted.
    ''' </summary>
    Private Sub btnFPantLeftRight_Click(sender As System.Object, e As System.EventArgs) Handles seFPantLeftRight.EditValueChanged
        If bIsLoading = False Then
            udtSetting.FCrotchWidth = seFPantLeftRight.Value
            gbCrotchToolFlag = True
            UpdateStyle()
        End If
    End Sub
    Private Sub btnBPantLeftRight_Click(sender As System.Object, e As System.EventArgs) Handles seBPantLeftRight.EditValueChanged
        If bIsLoading = False Then
            udtSetting.BCrotchWidth = seBPantLeftRight.Value
            gbCrotchToolFlag = True
            UpdateStyle()
        End If
    End Sub

    ''' <summary>
    ''' This handler has no bIsLoading check, so a change made in code during load also redraws.
    ''' Turning wild cut on replaces an LWaist value of 11 with 1; turning it off leaves LWaist as
    ''' it is.
    ''' </summary>
    Private Sub chkWildCut_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkWildCut.CheckedChanged
        udtStyle.WildCut = chkWildCut.Checked

        If udtStyle.WildCut = True Then
            If udtStyle.LWaist = 11 Then udtStyle.LWaist = 1
        End If

        UpdateStyle()
    End Sub

#End Region

#Region "   '******** TOOLBAR EVENTS & SUBROUTINES ************'"
    ''' <summary>
    ''' Unlike the other navigation handlers, this one disposes the form outright and does not
    ''' record gsPrevFormLoadedFlag.
    ''' </summary>
    Private Sub tbCatalog_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles tbCatalog.ItemClick
        Dispose()
        gsFormFlag = "frmCatalog"
        ShowForm()
    End Sub

    ''' <summary>
    ''' gsFormFlag must name the target before ShowForm runs. The previous value is kept first in
    ''' gsPrevFormLoadedFlag.
    ''' </summary>
    Private Sub btnChart_ItemClick(sender As Object, e As EventArgs) Handles tbCharts.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    ''' <summary>
    ''' Modal dialogs open over this form and leave gsFormFlag unchanged.
    ''' </summary>
    Private Sub tbDecimal_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles tbDecimal.ItemClick
        frmDecimal.ShowDialog()
    End Sub
    Private Sub btnDefaults_ItemClick(sender As Object, e As EventArgs) Handles tbDefaults.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmDefaults"
        ShowForm()
    End Sub
    Private Sub btnEaseChart_ItemClick(sender As System.Object, e As System.EventArgs) Handles tbEase.ItemClick
        frmEase.ShowDialog()
    End Sub
    ''' <summary>
    ''' This form is hidden rather than unloaded. gActiveCAD is repointed to the full-screen
    ''' drawing, so later tools that go through gActiveCAD, such as Zoom All, act on it while
    ''' gsDrawFrontCAD and gsDrawBackCAD still refer to CAD2 and CAD3.
    ''' </summary>
    Private Sub btnFullScreen_ItemClick(sender As Object, e As EventArgs) Handles tbFullScreen.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmFullScreen"
        ShowForm()
        gActiveCAD = frmFullScreen.CADAll
    End Sub

    Private Sub btnGuideSheet_ItemClick(sender As Object, e As EventArgs) Handles tbGuideSheet.ItemClick
        Dim x, y As Long

        x = 0
        y = 0

        ' Pending window messages are processed before the drawings are captured.
        System.Windows.Forms.Application.DoEvents()
        sImageName = gsSystemPath & "\Contents\Images\Temp_Front.png"

        ' Each capture goes to a fixed temporary file name. If the file is in use it is not
        ' rewritten, and the guide sheet gets whatever image is already there.
        If FileInUse(sImageName) = False Then
            CAD2.SaveBitmap(sImageName, x, y)
        End If

        sImageName = gsSystemPath & "\Contents\Images\Temp_Back.png"
        If FileInUse(sImageName) = False Then
            CAD3.SaveBitmap(sImageName, x, y)
        End If

        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmGuideSheet"

        ' The guide sheet is shown directly as a child of frmMain instead of through ShowForm,
        ' after gsFormFlag has been set.
        frmGuideSheet.MdiParent = frmMain
        frmGuideSheet.Show()
    End Sub

    ''' <summary>
    ''' Help opens without a dialog and is brought to the front, so this form stays usable.
    ''' </summary>
    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles tbHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    Private Sub btnHome_Click(sender As System.Object, e As EventArgs) Handles tbHome.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub
    ''' <summary>
    ''' Save and Print hide this form instead of unloading it, whereas Home and Charts unload it.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As System.Object, e As EventArgs) Handles tbSave.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmSave"
        ShowForm()
    End Sub
    Private Sub btnPrint_ItemClick(sender As System.Object, e As EventArgs) Handles tbPrint.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmPrint"
        ShowForm()
    End Sub
#End Region

#Region "    '******** TREEVIEW/CONTROL TAB EVENTS & SUBROUTINES ************'"
    ''' <summary>
    ''' Only a node with a parent triggers work. Its Tag is the option key, and its parent's Tag is
    ''' the root key unless that Tag is empty, in which case the node's own key is used for both.
    ''' The tree is hidden during the update, and Finally shows it again.
    ''' </summary>
    Private Sub tvStyleOptions_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvStyleOptions.AfterSelect
        Dim i As Integer

        Try
            sNodeText = ""

            If bIsLoading = False Then
                Cursor = Cursors.WaitCursor
                tvStyleOptions.Visible = False

                If tvStyleOptions.SelectedNode.Parent IsNot Nothing Then 'ONLY LOOK TO TV OPTIONS WHICH HAVE PARENTS WILL BE OBSCURE OPTIONS
                    sNodeText = tvStyleOptions.SelectedNode.Tag
                    sRootNode = tvStyleOptions.SelectedNode.Parent.Tag

                    If sRootNode = "" Then sRootNode = sNodeText

                    ' The selected sibling gets image 2 and the others image 1. For example,
                    ' choosing the second of three children gives images 1, 2, 1.
                    For i = 0 To tvStyleOptions.SelectedNode.Parent.GetNodeCount(True) - 1
                        If tvStyleOptions.SelectedNode.Parent.Nodes(i).IsSelected = False Then
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 1
                        Else
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 2
                        End If
                    Next i

                    ' The node's position among its siblings is passed along with both keys, then
                    ' the dependent options are enabled and the pattern is redrawn.
                    SetTreeListOptions(sRootNode, sNodeText, tvStyleOptions.SelectedNode.Index)
                    EnableStyleTreeOptions(sRootNode)
                    UpdateStyle()
                End If
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            tvStyleOptions.Visible = True
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The first tab needs no work. The summary tab regenerates its HTML by body type (2 children,
    ''' 1 men, anything else women), and the defaults tab regenerates its own HTML. Each page is
    ''' navigated to only if its file exists.
    ''' </summary>
    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Dim sHTMLDoc As String

        Try
            If e.Page Is tabPatterns.TabPages(0) Then
            ElseIf e.Page Is tabPatterns.TabPages(1) Then
                sHTMLDoc = gsSystemPath & "\Contents\HTML\Summary.html"

                Select Case udtGlobal.BodyType
                    Case 2
                        HTMLDesignSettingsChildren()
                    Case 1
                        HTMLDesignSettingsMen()
                    Case Else
                        HTMLDesignSettingsWomen()
                End Select

                If IO.File.Exists(sHTMLDoc) = True Then
                    webSummary.Navigate(sHTMLDoc)
                End If

            ElseIf e.Page Is tabPatterns.TabPages(2) Then
                sHTMLDoc = gsSystemPath & "\Contents\HTML\Defaults.html"
                DefaultSettingsHTML(giGarmentType)  'PUT IN DEFAULTS SO THE LAYOUT CAN OPEN SQL VERSION OF THE DEFAULTS

                If IO.File.Exists(sHTMLDoc) = True Then
                    webDefaults.Navigate(sHTMLDoc)
                End If
            End If
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Zoom All goes through the global CAD references, so after a switch to full screen it zooms
    ''' CADAll instead of CAD1.
    ''' </summary>
    Private Sub tbZoomAll_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles tbZoomAll.ItemClick
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    ''' <summary>
    ''' Window zoom always acts on CAD1, whatever gActiveCAD points at.
    ''' </summary>
    Private Sub tbZoomWin_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles tbZoomWin.ItemClick
        CAD1.ZoomWindowTool()
    End Sub

    ''' <summary>
    ''' Outside release mode, clicking the chart name turns preview off on the drawings and saves
    ''' the active drawing as a numbered LAS file. q is a Static local, so it persists across clicks
    ''' on this form instance. For a style named Basic, the first click writes Basic_0.las and the
    ''' next writes Basic_1.las.
    ''' </summary>
    Private Sub txtChartName_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles txtChartName.ItemClick
        Static q As Integer
        Dim sLASFile As String

        If gbReleaseMode = False Then
            gActiveCAD.SetPreviewMode(False)
            CAD2.SetPreviewMode(False)
            CAD3.SetPreviewMode(False)
            If CADSleeve IsNot Nothing Then CADSleeve.SetPreviewMode(False)
            If CADCollar IsNot Nothing Then CADCollar.SetPreviewMode(False)

            sLASFile = gsSystemPath & "\Contents\" & udtStyle.StyleName & "_" & q & ".las"
            gActiveCAD.SaveLAS(sLASFile)
            q = q + 1
        End If
    End Sub

End Class
