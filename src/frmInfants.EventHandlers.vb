' Event handlers for the infants pattern form. Load points the shared CAD globals at this form's
' views, fills the control arrays and combos, and draws the starting style. Later edits to combos,
' checkboxes, spin edits and style-tree nodes write into udtStyle or udtSetting and then call
' UpdateStyle to redraw. The bIsLoading flag mutes these handlers while controls are set in code.
' Toolbar items switch forms by saving gsFormFlag into gsPrevFormLoadedFlag, unloading or hiding
' this form, setting the new gsFormFlag and calling ShowForm.
Imports System.IO

Partial Public Class frmInfants
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEInfants_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' When gbHideForm is True the form is only being shown again after a hide, so the full
            ' setup is skipped and only the window-state, caption and zoom steps below run.
            If Not gbHideForm Then
                ' Set before any control is filled, so the SelectedIndexChanged, CheckedChanged
                ' and EditValueChanged handlers return at once instead of each calling UpdateStyle
                ' during setup.
                bIsLoading = True
                LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                gActiveCAD = CAD1
                CADSleeve = CADSleeve
                CADCollar = CADCollar
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                gsFormFlag = "frmInfants"
                giComponentFlag = 1
                ' The control arrays and combo lists are loaded before EnableControls and
                ' UpdateStyle, which run on the filled controls and the current udtStyle.
                LoadInfantsControlArrays()
                LoadStyleComboCounts()
                LoadStyleComboOptions()
                LoadEInfantsComboBoxes()
                LoadESleeveComboBoxes()
                LoadECollarComboBoxes()
                LoadDrawingSymbolFiles()
                gbFlareCf = False
                EnableControls()
                UpdateStyle()
                sImagePath = GetImageFilePath()
                ' The preview image is the style name with a .png extension, taken from the image
                ' folder; when no such file exists, picFront is left as it was.
                sImageName = sImagePath & udtStyle.StyleName & ".png"
                If My.Computer.FileSystem.FileExists(sImageName) Then
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If
                If udtStyle.Description <> "" Then txtStyleDescription.Text = udtStyle.Description
                ' Selecting the first node raises AfterSelect, but bIsLoading is still True here,
                ' so that handler leaves at its guard and does not call SetTreeListOptions.
                tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
                grpPic.Text = "Style: " & udtStyle.StyleName
                gbLoadStyle = False
                bIsLoading = False
            End If
            ' On a display narrower than 1200 the form is maximized and its control box is
            ' removed.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If
            txtChartName.Caption = "Chart Name: " & udtMeas.ChartName
            frmMain.Cursor = Cursors.Default
            ' Cleared so the next time this form loads it runs the full setup again.
            gbHideForm = False
            ' Each of the three main views is asked to zoom to fit after a delay of 50, so the
            ' zoom runs once the form has been laid out.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' Cleared here as well, so an error during setup cannot leave every handler muted.
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Load, this also rezooms the sleeve and collar views.
    ''' </summary>
    Private Sub frmEInfants_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CAD1.DelayZoomAllTool(50)
        CADSleeve.DelayZoomAllTool(50)
        CADCollar.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        ' Selecting an object in CAD1 reads the selected lengths only while gbSaveClickedFlag is
        ' set.
        If gbSaveClickedFlag = True Then
            GetSelectedLengths()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves every option combo; ComboBoxSelected receives the control's Name and its
    ''' current Text, so renaming a combo changes what ComboBoxSelected receives. The sender must be
    ''' a ComboBoxEdit, or DirectCast throws.
    ''' </summary>
    Private Sub ComboBoxes(sender As Object, e As EventArgs) Handles cmbSleeveCap.SelectedIndexChanged, cmbSleeveHem.SelectedIndexChanged, cmbSleeveLength.SelectedIndexChanged, cmbSleeveCuffWidth.SelectedIndexChanged, cmbCollar.SelectedIndexChanged, cmbUPocketWidth.SelectedIndexChanged, cmbUPocketHeight.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbSeams.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbArmhole.SelectedIndexChanged, cmbLength.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbFNeckDepth.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged, cmbShoulderHeight.SelectedIndexChanged, cmbStretch.SelectedIndexChanged, cmbButton.SelectedIndexChanged, cmbBCrotchExt.SelectedIndexChanged, cmbFCrotchExt.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged, cmbElastic.SelectedIndexChanged, cmbCrotchWidth.SelectedIndexChanged, cmbSkirtGathers.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbFootLength.SelectedIndexChanged, cmbSleeveElbowCir.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged, cmbPktBag.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbLPocketWidth.SelectedIndexChanged
        If bIsLoading = False Then
            Dim sComboName As String = DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).Name
            Dim sComboText As String = DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).Text
            ComboBoxSelected(sComboName, sComboText)
        End If
    End Sub

    Private Sub chkLapShoulder_CheckedChanged(sender As Object, e As EventArgs) Handles chkLapShoulder.CheckedChanged
        If bIsLoading Then Exit Sub
        udtStyle.LappedShoulder = chkLapShoulder.Checked
        UpdateStyle()
    End Sub

    Private Sub chkFooties_CheckedChanged(sender As Object, e As EventArgs) Handles chkFooties.CheckedChanged
        If bIsLoading Then Exit Sub
        udtStyle.Footies = chkFooties.Checked
        UpdateStyle()
    End Sub
    ''' <summary>
    ''' Zeroing a spin edit that held another value raises its EditValueChanged handler, which sets
    ''' gbArmholeFlag to True and redraws. The flag is therefore cleared only after both spin edits
    ''' are zeroed, and a final UpdateStyle redraws with the flag off.
    ''' </summary>
    Private Sub btnFArmReset_Click(sender As Object, e As EventArgs) Handles btnFArmReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.FChestLevel = 0
        udtSetting.FChestWidth = 0
        seFArmUpDown.Value = 0
        seFArmLeftRight.Value = 0
        gbArmholeFlag = False
        UpdateStyle()
    End Sub

    Private Sub btnBArmReset_Click(sender As Object, e As EventArgs) Handles btnBArmReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.BChestLevel = 0
        udtSetting.BChestWidth = 0
        seBArmUpDown.Value = 0
        seBArmLeftRight.Value = 0
        gbArmholeFlag = False
        UpdateStyle()
    End Sub

    ''' <summary>
    ''' Values are taken on value change, so a typed number also updates the style.
    ''' </summary>
    Private Sub seFArmUpDown_Click(sender As Object, e As EventArgs) Handles seFArmUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        ' The spin edit's Decimal value is converted to Double; for example, a typed 0.5 becomes a
        ' chest level of 0.5.
        udtSetting.FChestLevel = Convert.ToDouble(seFArmUpDown.Value)
        ' Marks the front armhole as adjusted by hand; only the reset buttons set it back to
        ' False.
        gbArmholeFlag = True
        UpdateStyle()
    End Sub

    Private Sub seFArmLeftRight_Click(sender As Object, e As EventArgs) Handles seFArmLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.FChestWidth = Convert.ToDouble(seFArmLeftRight.Value)
        gbArmholeFlag = True
        UpdateStyle()
    End Sub

    Private Sub seBArmUpDown_Click(sender As Object, e As EventArgs) Handles seBArmUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BChestLevel = Convert.ToDouble(seBArmUpDown.Value)
        gbArmholeFlag = True
        UpdateStyle()
    End Sub

    Private Sub seBArmLeftRight_Click(sender As Object, e As EventArgs) Handles seBArmLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BChestWidth = Convert.ToDouble(seBArmLeftRight.Value)
        gbArmholeFlag = True
        UpdateStyle()
    End Sub

    ''' <summary>
    ''' This follows the same order as the armhole reset: the spin edits are zeroed first, because
    ''' their handlers set gbNeckFlag to True, and the flag is cleared afterwards.
    ''' </summary>
    Private Sub btnFNeckReset_Click(sender As Object, e As EventArgs) Handles btnFNeckReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.FNeckHeight = 0
        udtSetting.FNeckWidth = 0
        seFNeckUpDown.Value = 0
        seFNeckLeftRight.Value = 0
        gbNeckFlag = False
        UpdateStyle()
    End Sub

    Private Sub btnBNeckReset_Click(sender As Object, e As EventArgs) Handles btnBNeckReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.BNeckHeight = 0
        udtSetting.BNeckWidth = 0
        seBNeckUpDown.Value = 0
        seBNeckLeftRight.Value = 0
        gbNeckFlag = False
        UpdateStyle()
    End Sub

    Private Sub btnFNeckUpDown_Click(sender As Object, e As EventArgs) Handles seFNeckUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.FNeckHeight = Convert.ToDouble(seFNeckUpDown.Value)
        gbNeckFlag = True
        UpdateStyle()
    End Sub

    Private Sub btnBNeckUpDown_Click(sender As Object, e As EventArgs) Handles seBNeckUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BNeckHeight = Convert.ToDouble(seBNeckUpDown.Value)
        gbNeckFlag = True
        UpdateStyle()
    End Sub

    Private Sub btnFNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seFNeckLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.FNeckWidth = Convert.ToDouble(seFNeckLeftRight.Value)
        gbNeckFlag = True
        UpdateStyle()
    End Sub

    Private Sub btnBNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seBNeckLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BNeckWidth = Convert.ToDouble(seBNeckLeftRight.Value)
        gbNeckFlag = True
        UpdateStyle()
    End Sub

    Private Sub tbCatalog_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCatalog.ItemClick
        ' The catalog item disposes this form outright, without recording gsPrevFormLoadedFlag as
        ' the other navigation items do.
        Me.Dispose()
        gsFormFlag = "frmCatalog"
        ShowForm()
    End Sub

    Private Sub btnChart_ItemClick(sender As Object, e As EventArgs) Handles tbCharts.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    Private Sub tbDecimal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbDecimal.ItemClick
        frmDecimal.ShowDialog()
    End Sub

    Private Sub btnDefaults_ItemClick(sender As Object, e As EventArgs) Handles tbDefaults.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmDefaults"
        ShowForm()
    End Sub

    Private Sub btnEaseChart_ItemClick(sender As Object, e As EventArgs) Handles tbEase.ItemClick
        frmEase.ShowDialog()
    End Sub

    Private Sub btnFullScreen_ItemClick(sender As Object, e As EventArgs) Handles tbFullScreen.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmFullScreen"
        ShowForm()
        ' After the switch, gActiveCAD refers to the full-screen view, so later zoom-all and
        ' preview-mode calls go to that view rather than CAD1.
        gActiveCAD = frmFullScreen.CADAll
    End Sub

    Private Sub btnGuideSheet_ItemClick(sender As Object, e As EventArgs) Handles tbGuideSheet.ItemClick
        Dim lLen As Long = 0
        Dim lSize As Long = 0
        ' Pending window messages are processed first, so the front and back views are painted
        ' before their bitmaps are saved.
        System.Windows.Forms.Application.DoEvents()
        gsImageName = gsSystemPath & "\Contents\Images\Temp_Front.png"
        ' Each snapshot is written only when FileInUse reports the file as free; otherwise the
        ' file already on disk is left in place.
        If Not FileInUse(gsImageName) Then CAD2.SaveBitmap(gsImageName, lLen, lSize)
        gsImageName = gsSystemPath & "\Contents\Images\Temp_Back.png"
        If Not FileInUse(gsImageName) Then CAD3.SaveBitmap(gsImageName, lLen, lSize)
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmGuideSheet"
        ' The guide sheet is opened directly as an MDI child of frmMain, not through ShowForm,
        ' after gsFormFlag has been updated.
        frmGuideSheet.MdiParent = frmMain
        frmGuideSheet.Show()
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles tbHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles tbHome.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles tbSave.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmSave"
        ShowForm()
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As EventArgs) Handles tbPrint.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmPrint"
        ShowForm()
    End Sub

    Private Sub tvStyleOptions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvStyleOptions.AfterSelect
        sNodeText = ""
        sRootNode = ""
        Try
            sNodeText = ""
            sRootNode = ""

            ' An early Exit Sub still runs the Finally block, so the cursor that was set a line
            ' later is always restored.
            If bIsLoading = True Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Root nodes have no parent and only group options, so selecting one changes nothing.
            If tvStyleOptions.SelectedNode.Parent Is Nothing Then Exit Sub
            sNodeText = CStr(tvStyleOptions.SelectedNode.Tag)
            sRootNode = CStr(tvStyleOptions.SelectedNode.Parent.Tag)
            ' Each child of the parent gets image 2 when selected and image 1 otherwise, so only
            ' the chosen option shows as checked.
            Dim iCount As Integer = tvStyleOptions.SelectedNode.Parent.GetNodeCount(True)
            Dim CI As Integer
            For CI = 0 To iCount - 1
                If tvStyleOptions.SelectedNode.Parent.Nodes(CI).IsSelected = False Then
                    tvStyleOptions.SelectedNode.Parent.Nodes(CI).ImageIndex = 1
                Else
                    tvStyleOptions.SelectedNode.Parent.Nodes(CI).ImageIndex = 2
                End If
            Next


            Select Case sRootNode
                ' For both pocket groups, any option other than "No Pocket" opens details tab 1;
                ' "No Pocket" returns to tab 0.
                Case "LPocket", "UPocket"
                    If sNodeText <> "No Pocket" Then
                        tabDetails.SelectedTabPageIndex = 1
                    Else
                        tabDetails.SelectedTabPageIndex = 0
                    End If
            End Select

            ' The parent's tag, the node's tag and the node's position among its siblings are
            ' passed on, and UpdateStyle then redraws with the new option.
            SetTreeListOptions(sRootNode, sNodeText, tvStyleOptions.SelectedNode.Index)
            UpdateStyle()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            tvStyleOptions.Visible = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            ' The first tab needs no work; the other two rebuild their HTML file before loading it
            ' into the browser control.
            If e.Page Is tabPatterns.TabPages(0) Then
            ElseIf e.Page Is tabPatterns.TabPages(1) Then
                Dim sFileName As String = gsSystemPath & "\Contents\HTML\Summary.html"
                ' BodyType 2 writes the infant summary, 1 the men's summary, and any other value
                ' the women's summary.
                Select Case udtGlobal.BodyType
                    Case 2
                        InfantHTMLDesignSettings()
                    Case 1
                        HTMLDesignSettingsMen()
                    Case Else
                        HTMLDesignSettingsWomen()
                End Select
                ' The browser navigates only when the file exists, so a failed write leaves the
                ' page as it was.
                If File.Exists(sFileName) Then webSummary.Navigate(sFileName)
            ElseIf e.Page Is tabPatterns.TabPages(2) Then
                Dim sFileName As String = gsSystemPath & "\Contents\HTML\Defaults.html"
                DefaultSettingsHTML(giGarmentType)
                If File.Exists(sFileName) Then webDefaults.Navigate(sFileName)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub tbZoomAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbZoomAll.ItemClick
        ' Zoom-all acts on whichever view gActiveCAD points to, plus the front and back views.
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    Private Sub tbZoomWin_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbZoomWin.ItemClick
        ' Window zoom always acts on CAD1, even when gActiveCAD points to the full-screen view.
        CAD1.ZoomWindowTool()
    End Sub

    Private Sub txtChartName_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles txtChartName.ItemClick
        ' Clicking the chart-name caption turns preview mode off on every view; the sleeve and
        ' collar views are checked for Nothing first.
        gActiveCAD.SetPreviewMode(False)
        CAD2.SetPreviewMode(False)
        CAD3.SetPreviewMode(False)
        If CADSleeve IsNot Nothing Then CADSleeve.SetPreviewMode(False)
        If CADCollar IsNot Nothing Then CADCollar.SetPreviewMode(False)
    End Sub
End Class
