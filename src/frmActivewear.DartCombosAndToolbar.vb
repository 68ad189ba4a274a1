' Event handlers for an activewear pattern form. Each combo or checkbox handler reads the control,
' divides numeric text by udtGlobal.dUnits to turn the displayed figure into the stored one,
' writes it into the shared udtSetting or udtStyle records, and calls UpdateStyle to redraw. Most
' handlers exit while bIsLoading is set, so filling controls does not trigger redraws; the knee
' depth, cuff width and crotch ease handlers do not check the flag. Toolbar handlers switch
' screens through gsFormFlag and ShowForm, while the tab and zoom handlers refresh the HTML
' summaries and the CAD views.
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraTab
Imports System.IO

Partial Public Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cmbKneeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKneeDepth.SelectedIndexChanged
        ' The combo shows values in display units, and dividing by dUnits gives the stored value;
        ' with dUnits of 2, choosing "3" stores 1.5. CDbl throws if the text is not numeric.
        udtSetting.KneeDepth = CDbl(cmbKneeDepth.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbCuffWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCuffWidth.SelectedIndexChanged
        udtSetting.PantCuffWidth = CDbl(cmbCuffWidth.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    ''' <summary>
    ''' The handler name says flounce, but it is wired to cmbRuffleWidth. Changing the ruffle width
    ''' also recomputes both finished lengths and re-reads the gathers, so all of them stay
    ''' consistent with the new width.
    ''' </summary>
    Private Sub cmbFlounceWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRuffleWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits

        ' With iUnits 0 the length text is used as shown. With iUnits 1 it is divided by dUnits
        ' and rounded by CInt; with dUnits 2, "35" gives CInt(17.5) = 18 under banker's rounding.
        ' Any other iUnits value leaves PantsFinLength unchanged.
        Select Case udtGlobal.iUnits
            Case Is = 0
                udtSetting.PantsFinLength = CInt(cmbLength.Text) - udtSetting.RuffleWidth
            Case Is = 1
                udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - udtSetting.RuffleWidth
        End Select

        udtSetting.RuffleGathers = CDbl(cmbRuffleGathers.Text) / udtGlobal.dUnits
        ' This uses the same formula as the length handler but never subtracts the ruffle width
        ' here, so FinLength is the rounded length minus the rounded Cb measurement.
        udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
        UpdateStyle()
    End Sub

    Private Sub cmbCrotchEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCrotchEase.SelectedIndexChanged
        udtSetting.CrotchEase = CDbl(cmbCrotchEase.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbPktOpen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktOpen.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.PktOpen = CDbl(cmbPktOpen.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbPktDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.PktDepth = CDbl(cmbPktDepth.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbPktBag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktBag.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BagDepth = CDbl(cmbPktBag.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbStretch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStretch.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' Both the index and the visible text are stored. GetStretchReduction runs after both are
        ' set and before the redraw, so anything it derives from them is current when UpdateStyle
        ' draws.
        udtSetting.StretchType = cmbStretch.SelectedIndex
        udtStyleText.StretchFactor = cmbStretch.Text
        GetStretchReduction()
        UpdateStyle()
    End Sub

    Private Sub cmbCollarBandWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarBandWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.CollarBandWidth = CDbl(cmbCollarBandWidth.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub chkCollarBand_CheckedChanged(sender As Object, e As EventArgs) Handles chkCollarBand.CheckedChanged
        If bIsLoading = True Then Exit Sub
        udtStyle.CollarBand = chkCollarBand.Checked
        ' The width combo is editable only while the collar band is on; turning the band off keeps
        ' its last width in udtSetting.
        cmbCollarBandWidth.Enabled = udtStyle.CollarBand
        UpdateStyle()
    End Sub

    Private Sub cmbShoulderLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.ShoulderLength = CDbl(cmbShoulderLength.Text) / udtGlobal.dUnits

        ' The stored shoulder length picks the armhole type. Above 0.375 it uses type 2 and keeps
        ' only the sleeve styles listed, resetting any other style to -1; for example, 0.5 with
        ' style 3 becomes -1. At -0.25 or below it always clears the sleeve and uses type 4.
        ' Between those limits it uses type 1 and leaves the sleeve alone.
        If udtSetting.ShoulderLength > 0.375 Then
            udtStyle.ArmholeType = 2
            Select Case udtStyle.SleeveStyle
                Case Is = 2, 5, 6, 7, 9, 11, 12, 13, 15, 17, 25, 26, 28, 30, 31, 32, 33, 34, 36, 37, 38

                Case Else
                    udtStyle.SleeveStyle = -1
            End Select
        ElseIf udtSetting.ShoulderLength <= -0.25 Then
            udtStyle.SleeveStyle = -1
            udtStyle.ArmholeType = 4
        Else
            udtStyle.ArmholeType = 1
        End If
        UpdateStyle()
    End Sub

    Private Sub cmbShoulderHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderHeight.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.ShoulderHeight = CDbl(cmbShoulderHeight.Text) / udtGlobal.dUnits
        ' Changing shoulder height zeroes the bicep drop and cap increment. It then rebuilds both
        ' slopes from the body measurements plus the new height, so a front slope of 2 with height
        ' 0.25 gives 2.25 and earlier adjustments do not pile up.
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
        UpdateStyle()
    End Sub

    Private Sub cmbShoulderPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderPoint.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.ShoulderPoint = CDbl(cmbShoulderPoint.Text) / udtGlobal.dUnits

        ' One signed value is split into mirrored front and back offsets. The back always takes
        ' the value itself and the front its negation, so 0.5 gives front -0.5 and back 0.5, while
        ' -0.5 gives front 0.5 and back -0.5.
        If udtSetting.ShoulderPoint = 0 Then
            udtSetting.FShoulderPoint = 0
            udtSetting.BShoulderPoint = 0
        ElseIf udtSetting.ShoulderPoint > 0 Then
            udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        ElseIf udtSetting.ShoulderPoint < 0 Then
            udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        End If
        UpdateStyle()
    End Sub

    Private Sub cmbDartOverride_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDartOverride.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.DartOverride = CDbl(cmbDartOverride.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    ''' <summary>
    ''' This handler stores nothing from cmbShoulderDartPos; it only triggers a redraw.
    ''' </summary>
    Private Sub cmbFShoulderDart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderDartPos.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        UpdateStyle()
    End Sub

    Private Sub cmbFUDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFUDartLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.UFDartLength = CDbl(cmbFUDartLength.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbFLDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFLDartLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.LFDartLength = CDbl(cmbFLDartLength.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbBUDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBUDartLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.UBDartLength = CDbl(cmbBUDartLength.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbBLDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBLDartLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.LBDartLength = CDbl(cmbBLDartLength.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbBTorsoDartPosition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBTorsoDartPos.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BTorsoDartPosition = CDbl(cmbBTorsoDartPos.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' The length is converted and rounded with CInt, and the rounded Cb is subtracted; with
        ' dUnits 1, length "30" and Cb 14.6 this gives 30 - 15 = 15.
        udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
        ' And binds tighter than Or, so the test reads as (hemline treatment above 0 and not
        ' "Godets") or a Sweatshirt style. A Sweatshirt always loses the ruffle width, so with a
        ' ruffle of 2 the 15 above becomes 13.
        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Or udtStyleText.UStyle = "Sweatshirt" Then udtSetting.FinLength = udtSetting.FinLength - udtSetting.RuffleWidth
        UpdateStyle()
    End Sub

    Private Sub chkCasing_CheckedChanged(sender As Object, e As EventArgs) Handles chkCasing.CheckedChanged
        If bIsLoading = True Then Exit Sub
        udtStyle.Casing = chkCasing.Checked
        ' Turning casing on forces waist fit 3, "Unfitted", in the radio buttons, the numeric
        ' setting and the text together. Turning casing off leaves the waist fit as it was.
        If udtStyle.Casing = True Then
            WaistFitBtns(3).Checked = True
            udtStyle.WaistFit = 3
            udtStyleText.WaistFit = "Unfitted"
        End If
        UpdateStyle()
    End Sub

    Private Sub cmbFlare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFlare.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' Unlike the other combos this uses CInt, so fractional text is rounded before the
        ' division; "2.5" becomes 2 under banker's rounding.
        udtSetting.HemFlare = CInt(cmbFlare.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbCfExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCfExtension.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.CfExtension = CDbl(cmbCfExtension.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbCbExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCbExtension.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.CbExtension = CDbl(cmbCbExtension.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub chkCrotchPanel_CheckedChanged(sender As Object, e As EventArgs) Handles chkCrotchPanel.CheckedChanged
        If bIsLoading = True Then Exit Sub
        udtStyle.CrotchPanel = chkCrotchPanel.Checked
        UpdateStyle()
    End Sub

    Private Sub cmbCrotchWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCrotchWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.CrotchWidth = CDbl(cmbCrotchWidth.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbCfLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCfLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.CfLength = CDbl(cmbCfLength.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    '****************************************************************************************************************************
    '   Toolbar
    '****************************************************************************************************************************
    Private Sub btnChart_ItemClick(sender As Object, e As EventArgs) Handles tbCharts.ItemClick
        ' Screen switches record the current form flag so the next screen can return to it. The
        ' charts, defaults and home buttons unload this form, while full screen, guide sheet, save
        ' and print only hide it.
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    Private Sub tbDecimal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbDecimal.ItemClick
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
        ' After the full screen form opens, the global active CAD points at its drawing, so the
        ' zoom-all tool acts on the enlarged view.
        gActiveCAD = frmFullScreen.CADAll
    End Sub

    Private Sub btnGuideSheet_ItemClick(sender As Object, e As EventArgs) Handles tbGuideSheet.ItemClick
        Dim iWidth, iHeight As Long
        iWidth = 0
        iHeight = 0
        ' DoEvents lets queued window messages run before the front and back drawings are saved as
        ' images.
        Application.DoEvents()

        sImageName = gsSystemPath & "\Contents\Images\" & "Temp_Front.png"
        ' When the image file is in use the save is skipped and the existing file is left on disk,
        ' so the guide sheet shows whatever image is already there.
        If Not FileInUse(sImageName) Then
            CAD2.SaveBitmap(sImageName, iWidth, iHeight)
        End If

        sImageName = gsSystemPath & "\Contents\Images\" & "Temp_Back.png"
        If Not FileInUse(sImageName) Then
            CAD3.SaveBitmap(sImageName, iWidth, iHeight)
        End If

        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmGuideSheet"
        ' The guide sheet is shown directly as an MDI child of frmMain rather than through
        ' ShowForm, after the flag is updated.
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

    ''' <summary>Show Overlay turns the sloper overlay on or off and redraws the pattern.</summary>
    Private Sub tbSloper_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbSloper.ItemClick
        udtGlobal.ShowSloper = Not udtGlobal.ShowSloper
        UpdateStyle()
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            Dim sURL As String
            ' The Adjustments page needs no refresh, so selecting it does nothing.
            If e.Page Is tabPatterns.TabPages(0) Then  'Adjustments
            ElseIf e.Page Is tabPatterns.TabPages(1) Then 'Design Settings
                sURL = gsSystemPath & "\Contents\HTML\" & "Summary.html"
                ' The summary HTML is regenerated for the body type before navigation: 2 uses the
                ' children's version, 1 the men's, and any other value the women's. The browser
                ' navigates only if the file exists; otherwise it keeps its previous page.
                Select Case udtGlobal.BodyType
                    Case 2
                        HTMLDesignSettingsChildren()
                    Case 1
                        HTMLDesignSettingsMen()
                    Case Else
                        HTMLDesignSettingsWomen()
                End Select
                If File.Exists(sURL) = True Then
                    webSummary.Navigate(sURL)
                End If
            ElseIf e.Page Is tabPatterns.TabPages(2) Then 'Defaults
                sURL = gsSystemPath & "\Contents\HTML\" & "Defaults.html"
                ' The defaults page is rebuilt for the current garment type before being loaded,
                ' so it reflects any changes made since it was last shown.
                DefaultSettingsHTML(giGarmentType)
                If File.Exists(sURL) = True Then
                    webFitDefaults.Navigate(sURL)
                End If
            End If
        Catch ex As Exception
            ' Any failure while building or loading the pages is passed to GeneralError with this
            ' method's name instead of propagating out of the event.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    '***************************************************************************************************************
    '   Zoom icons
    '***************************************************************************************************************
    Private Sub tbZoomAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomAll.ItemClick
        ' Zoom-all is applied to the active CAD and to both the front and back drawing CADs. When
        ' the active CAD is one of those two, it is zoomed twice.
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    Private Sub tbZoomWin_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomWin.ItemClick
        ' The window zoom always targets CAD1, regardless of which CAD is currently active.
        CAD1.ZoomWindowTool()
    End Sub


End Class
