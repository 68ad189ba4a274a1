Imports System.ComponentModel
Imports CADEngine.net
Imports System.Math
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Commands.Internal
Imports Microsoft.Win32
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTops
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls are declared WithEvents so the Handles clauses below can bind to them, and
    ''' Friend makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl91 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl92 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The EditValueChanged handlers of these two spin edits write their value straight into
    ''' udtSetting.BChestLevel and udtSetting.FChestLevel.
    ''' </summary>
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' A BarStaticItem only displays text and takes no user input.
    ''' </summary>
    Friend WithEvents txtChartName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ImageList1 As ImageList
    ''' <summary>
    ''' Each browser shows an HTML file from gsSystemPath\Contents\HTML, navigated to only when its
    ''' tab page is selected.
    ''' </summary>
    Friend WithEvents webSummary As WebBrowser
    Friend WithEvents webDefaults As WebBrowser

    ''' <summary>
    ''' Class-level Dim fields are Private to this class, though every partial file of frmTops can
    ''' see them, unlike the Friend controls above. bIsLoading is False when the form is
    ''' constructed. The string fields are Nothing until code assigns them.
    ''' </summary>
    Dim bIsLoading As Boolean
    ''' <summary>
    ''' sImageName holds the style preview path after load, but the guide sheet handler reuses it
    ''' for the temp PNG paths, so afterwards it holds the Temp_Back path.
    ''' </summary>
    Dim sImagePath As String
    Dim sImageName As String
    ''' <summary>
    ''' Both are cleared at the start of every tree selection, then hold the Tag of the chosen child
    ''' node and of its root.
    ''' </summary>
    Dim sNodeText As String
    Dim sRootNode As String

    ''' <summary>
    ''' Full setup runs only when gbHideForm is False; window sizing, the chart name, cursor reset
    ''' and zoom run on every load. giGarmentType is left as the catalog set it.
    ''' </summary>
    Private Sub frmETops_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If setup throws part way, the Catch reports it and the Finally still clears bIsLoading,
        ' so the combo and spin handlers are not left silenced.
        Try
            If gbHideForm = False Then

                ' Set before the combos are filled so their change handlers neither store
                ' settings nor redraw during setup.
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                ' These globals are what tbZoomAll and other code act on; tbFullScreen later
                ' points gActiveCAD at frmFullScreen.CADAll, and only this setup block points it
                ' back to CAD1.
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                ' Toolbar handlers copy gsFormFlag into gsPrevFormLoadedFlag before they switch
                ' screens, so this is the value they record.
                gsFormFlag = "frmTops"
                giComponentFlag = 1

                LoadTopsControlArrays()
                LoadStyleComboCounts()
                LoadStyleComboOptions()

                LoadETopsComboBoxes()
                LoadESleeveComboBoxes()
                LoadECollarComboBoxes()
                LoadEEaseComboBoxes()

                LoadDrawingSymbolFiles()

                ' Cleared before EnableControls and UpdateStyle, so the first drawing of this
                ' screen starts with the flag off.
                gbFlareCf = False

                EnableControls()
                ' While bIsLoading is True, the combo handlers do not redraw, so this call is the
                ' one explicit drawing during setup.
                UpdateStyle()

                sImagePath = GetImageFilePath()
                ' The preview is the style name plus ".png" in the image folder; for a style named
                ' "Shirt" it loads GetImageFilePath() & "Shirt.png".
                sImageName = sImagePath & udtStyle.StyleName & ".png"
                If File.Exists(sImageName) Then
                    ' The old image is released before loading; if the file does not exist,
                    ' picFront keeps whatever image it already had.
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If

                ' An empty description leaves the text box as it was instead of blanking it.
                If udtStyle.Description <> "" Then txtStyleDescription.Text = udtStyle.Description
                ' Selecting the first node raises AfterSelect, which does nothing here because
                ' bIsLoading is still True; an empty tree makes Nodes(0) throw into the Catch.
                tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
                grpPic.Text = "Style: " & udtStyle.StyleName
                gbLoadStyle = False
                bIsLoading = False

            End If

            ' This runs on every load, even when setup is skipped, so a display narrower than 1200
            ' always gets a maximized form with no control box.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            txtChartName.Caption = "Chart Name: " & udtMeas.ChartName

            frmMain.Cursor = Cursors.Default
            ' Reset so the next load runs the full setup again.
            gbHideForm = False

            ' All three drawing controls get the same delayed zoom-all call on every load.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)

        Catch ex As Exception
            ' The method name is taken by reflection, so the report names frmETops_Load.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Cleared again here so the flag is False even when setup threw before the line that
            ' clears it.
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        ' Lengths are captured from a selection only after save has been clicked.
        If gbSaveClickedFlag Then GetSelectedLengths()
    End Sub

#Region " Combo Box Events "

    ''' <summary>
    ''' One handler serves every setting combo: ComboBoxSelected stores the value by the control's
    ''' name and redraws.
    ''' </summary>
    Private Sub ComboBoxes(sender As Object, e As EventArgs) Handles cmbArmhole.SelectedIndexChanged,
            cmbBLDartLength.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbBTorsoDartPos.SelectedIndexChanged,
            cmbBUDartLength.SelectedIndexChanged, cmbBYokeDepth.SelectedIndexChanged, cmbBlousing.SelectedIndexChanged,
            cmbBustDepth.SelectedIndexChanged, cmbBustPt.SelectedIndexChanged, cmbButton.SelectedIndexChanged,
            cmbCbExtension.SelectedIndexChanged, cmbCfExtension.SelectedIndexChanged, cmbCfLength.SelectedIndexChanged,
            cmbChestEase.SelectedIndexChanged, cmbCollar.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged,
            cmbDartOverride.SelectedIndexChanged, cmbDartWidth.SelectedIndexChanged, cmbFLDartLength.SelectedIndexChanged,
            cmbFNeckDepth.SelectedIndexChanged, cmbFTorsoDartPos.SelectedIndexChanged, cmbFUDartLength.SelectedIndexChanged,
            cmbFYokeDepth.SelectedIndexChanged, cmbFlare.SelectedIndexChanged, cmbFlareDepth.SelectedIndexChanged,
            cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged,
            cmbLPocketWidth.SelectedIndexChanged, cmbLapelAngle.SelectedIndexChanged, cmbLapelWidth.SelectedIndexChanged,
            cmbLength.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged,
            cmbNotchAngle.SelectedIndexChanged, cmbNotchDepth.SelectedIndexChanged, cmbNotchPoint.SelectedIndexChanged,
            cmbNotchWidth.SelectedIndexChanged, cmbPeakDepth.SelectedIndexChanged, cmbPktBag.SelectedIndexChanged,
            cmbPktDepth.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbRaiseWaist.SelectedIndexChanged,
            cmbSeams.SelectedIndexChanged, cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged,
            cmbShoulderPoint.SelectedIndexChanged, cmbSideArmPoint.SelectedIndexChanged, cmbSideHipPoint.SelectedIndexChanged,
            cmbSideWaistPoint.SelectedIndexChanged, cmbSleeveCap.SelectedIndexChanged, cmbSleeveCuffWidth.SelectedIndexChanged,
            cmbSleeveElbowCir.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged, cmbSleeveHem.SelectedIndexChanged,
            cmbSleeveLength.SelectedIndexChanged, cmbStretch.SelectedIndexChanged, cmbUPocketHeight.SelectedIndexChanged,
            cmbUPocketWidth.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged

        ' During load the combos are being filled, so their change events are ignored; otherwise
        ' the control name (for example "cmbArmhole") and its Text are passed on as the setting
        ' key and value.
        If Not bIsLoading Then
            ComboBoxSelected(CType(sender, ComboBoxEdit).Name, CType(sender, ComboBoxEdit).Text)
        End If
    End Sub

    ''' <summary>
    ''' ComboBoxSelected has no case for the tummy adjustment, which only this screen shows.
    ''' </summary>
    Private Sub cmbTummyAdj_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTummyAdj.SelectedIndexChanged
        ' An empty or non-numeric Text makes CDbl throw, and this handler has no Try around it.
        If Not bIsLoading Then
            ' The typed value is divided by udtGlobal.dUnits before storing; with dUnits of 2, a
            ' Text of "2" stores 1.
            udtSetting.TummyAdj = CDbl(cmbTummyAdj.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

#End Region

#Region " Button Events "

    ''' <summary>
    ''' The spin values are stored as they are, without dividing by dUnits. A nudge sets the shared
    ''' armhole or neck flag, which only the reset buttons clear.
    ''' </summary>
    Private Sub btnFArmReset_Click(sender As Object, e As EventArgs) Handles btnFArmReset.Click
        If Not bIsLoading Then
            ' The stored values are zeroed before the spins are reset, because resetting a spin
            ' raises its own EditValueChanged handler, which writes the spin value back into
            ' udtSetting.
            udtSetting.FChestLevel = 0
            udtSetting.FChestWidth = 0
            ' Setting Value raises EditValueChanged when the value actually changes, and that
            ' handler sets gbArmholeFlag True and redraws, so a reset can redraw up to three
            ' times.
            seFArmUpDown.Value = 0
            seFArmLeftRight.Value = 0
            ' Cleared after the spin resets because their handlers set it True; the flag is shared
            ' with the back armhole, so this also clears it while the back spins may still be
            ' nonzero.
            gbArmholeFlag = False
            UpdateStyle()
        End If
    End Sub

    Private Sub btnBArmReset_Click(sender As Object, e As EventArgs) Handles btnBArmReset.Click
        If Not bIsLoading Then
            udtSetting.BChestLevel = 0
            udtSetting.BChestWidth = 0
            seBArmUpDown.Value = 0
            seBArmLeftRight.Value = 0
            ' Like the front reset, this clears the shared flag even if the front armhole spins
            ' are still nonzero.
            gbArmholeFlag = False
            UpdateStyle()
        End If
    End Sub

    Private Sub seFArmUpDown_Click(sender As Object, e As EventArgs) Handles seFArmUpDown.EditValueChanged
        If Not bIsLoading Then
            ' The handler is named _Click but runs on EditValueChanged, so it fires for typed
            ' values as well as spin clicks.
            udtSetting.FChestLevel = seFArmUpDown.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seFArmLeftRight_Click(sender As Object, e As EventArgs) Handles seFArmLeftRight.EditValueChanged
        If Not bIsLoading Then
            udtSetting.FChestWidth = seFArmLeftRight.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seBArmUpDown_Click(sender As Object, e As EventArgs) Handles seBArmUpDown.EditValueChanged
        If Not bIsLoading Then
            udtSetting.BChestLevel = seBArmUpDown.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seBArmLeftRight_Click(sender As Object, e As EventArgs) Handles seBArmLeftRight.EditValueChanged
        If Not bIsLoading Then
            udtSetting.BChestWidth = seBArmLeftRight.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub btnFNeckReset_Click(sender As Object, e As EventArgs) Handles btnFNeckReset.Click
        If Not bIsLoading Then
            udtSetting.FNeckHeight = 0
            udtSetting.FNeckWidth = 0
            ' As with the armhole reset, these spin resets re-enter their handlers, so gbNeckFlag
            ' is cleared only after them.
            seFNeckUpDown.Value = 0
            seFNeckLeftRight.Value = 0
            gbNeckFlag = False
            UpdateStyle()
        End If
    End Sub

    Private Sub btnBNeckReset_Click(sender As Object, e As EventArgs) Handles btnBNeckReset.Click
        If Not bIsLoading Then
            udtSetting.BNeckHeight = 0
            udtSetting.BNeckWidth = 0
            seBNeckUpDown.Value = 0
            seBNeckLeftRight.Value = 0
            ' gbNeckFlag is shared with the front neck, so resetting the back clears it for both.
            gbNeckFlag = False
            UpdateStyle()
        End If
    End Sub

    Private Sub seFNeckUpDown_Click(sender As Object, e As EventArgs) Handles seFNeckUpDown.EditValueChanged
        If Not bIsLoading Then
            udtSetting.FNeckHeight = seFNeckUpDown.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seBNeckUpDown_Click(sender As Object, e As EventArgs) Handles seBNeckUpDown.EditValueChanged
        If Not bIsLoading Then
            udtSetting.BNeckHeight = seBNeckUpDown.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seFNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seFNeckLeftRight.EditValueChanged
        If Not bIsLoading Then
            udtSetting.FNeckWidth = seFNeckLeftRight.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seBNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seBNeckLeftRight.EditValueChanged
        If Not bIsLoading Then
            udtSetting.BNeckWidth = seBNeckLeftRight.Value
            gbNeckFlag = True
            UpdateStyle()
        End If
    End Sub

#End Region

#Region " Style Tree and Tabs "

    ''' <summary>
    ''' Only child nodes are options; each root groups its children by a shared tag. Image 2 marks
    ''' the chosen option and image 1 its siblings.
    ''' </summary>
    Private Sub tvStyleOptions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvStyleOptions.AfterSelect
        Try
            ' Cleared on every selection, including during load, so stale values from an earlier
            ' selection never reach SetTreeListOptions.
            sNodeText = ""
            sRootNode = ""
            If bIsLoading = False Then
                Me.Cursor = Cursors.WaitCursor

                ' A root node has no parent, so selecting a root changes no settings and does not
                ' redraw.
                If tvStyleOptions.SelectedNode.Parent IsNot Nothing Then
                    ' Tag is an Object turned into a String here; a node whose Tag is Nothing
                    ' gives Nothing.
                    sNodeText = tvStyleOptions.SelectedNode.Tag
                    sRootNode = tvStyleOptions.SelectedNode.Parent.Tag

                    ' GetNodeCount(True) also counts grandchildren; with options only one level
                    ' under each root, it equals the number of siblings indexed by Nodes(i).
                    For i = 0 To tvStyleOptions.SelectedNode.Parent.GetNodeCount(True) - 1
                        If tvStyleOptions.SelectedNode.Parent.Nodes(i).IsSelected = False Then
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 1
                        Else
                            tvStyleOptions.SelectedNode.Parent.Nodes(i).ImageIndex = 2
                        End If
                    Next

                    ' A pocket style shows the pocket page; "No Pocket" goes back to the sleeve page.
                    Select Case sRootNode
                        ' Any pocket choice other than "No Pocket" switches the details tabs to
                        ' page 1, and "No Pocket" switches them back to page 0.
                        Case "LPocket", "UPocket"
                            If sNodeText <> "No Pocket" Then
                                tabDetails.SelectedTabPageIndex = 1
                            Else
                                tabDetails.SelectedTabPageIndex = 0
                            End If
                    End Select

                    ' The option's position among its siblings is passed along with the root and
                    ' node tags.
                    SetTreeListOptions(sRootNode, sNodeText, tvStyleOptions.SelectedNode.Index)
                    ' The enabled state of the tree is refreshed for this root before UpdateStyle
                    ' redraws.
                    EnableStyleTreeOptions(sRootNode)
                    UpdateStyle()
                End If
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' The tree is made visible whether or not the selection succeeded.
            tvStyleOptions.Visible = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            ' Page 1 is the summary and page 2 the defaults; selecting any other page does
            ' nothing.
            If e.Page Is tabPatterns.TabPages(1) Then
                Dim sHTMLPagePath As String = gsSystemPath & "\Contents\HTML\Summary.html"
                ' BodyType 2 uses the children's settings and 1 the men's; every other value, 0
                ' included, falls through to the women's.
                Select Case udtGlobal.BodyType
                    Case 2
                        HTMLDesignSettingsChildren()
                    Case 1
                        HTMLDesignSettingsMen()
                    Case Else
                        HTMLDesignSettingsWomen()
                End Select
                ' The browser is only navigated if the file exists once the generator has run;
                ' otherwise it keeps its previous page.
                If File.Exists(sHTMLPagePath) Then webSummary.Navigate(sHTMLPagePath)
            ElseIf e.Page Is tabPatterns.TabPages(2) Then
                Dim sHTMLPagePath As String = gsSystemPath & "\Contents\HTML\Defaults.html"
                ' The defaults page is built for the current giGarmentType each time the tab is
                ' selected.
                DefaultSettingsHTML(giGarmentType)
                If File.Exists(sHTMLPagePath) Then webDefaults.Navigate(sHTMLPagePath)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region

#Region " Toolbar Events "

    Private Sub tbCatalog_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbCatalog.ItemClick
        ' The form is disposed before the flag is set, and unlike the other navigation handlers
        ' this one does not record gsPrevFormLoadedFlag.
        Me.Dispose()
        gsFormFlag = "frmCatalog"
        ShowForm()
    End Sub

    Private Sub tbCharts_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbCharts.ItemClick
        ' gsFormFlag must be set before ShowForm, which takes no arguments; the old value is kept
        ' first in gsPrevFormLoadedFlag.
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    Private Sub tbDecimal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbDecimal.ItemClick
        ' Opened modally, so this form waits until the dialog closes.
        frmDecimal.ShowDialog()
    End Sub

    Private Sub tbDefaults_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbDefaults.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmDefaults"
        ShowForm()
    End Sub

    Private Sub tbEase_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbEase.ItemClick
        frmEase.ShowDialog()
    End Sub

    Private Sub tbFullScreen_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbFullScreen.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        ' HideForm is used here, unlike Unload in the charts and home handlers, and gActiveCAD is
        ' pointed at the full-screen control only after ShowForm has run.
        HideForm()
        gsFormFlag = "frmFullScreen"
        ShowForm()
        gActiveCAD = frmFullScreen.CADAll
    End Sub

    ''' <summary>
    ''' Saves the front and back drawings as Temp_Front.png and Temp_Back.png for the guide sheet,
    ''' skipping a file that is in use.
    ''' </summary>
    Private Sub tbGuideSheet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbGuideSheet.ItemClick
        ' Both bounds start at zero and are passed to both SaveBitmap calls.
        Dim giyMin As Long = 0
        Dim giyMax As Long = 0

        ' Pending window messages are processed before the drawings are saved.
        Application.DoEvents()
        sImageName = gsSystemPath & "\Contents\Images\Temp_Front.png"
        ' A file already in use is skipped, so the guide sheet may show the previous image from
        ' that path.
        If FileInUse(sImageName) = False Then CAD2.SaveBitmap(sImageName, giyMin, giyMax)
        sImageName = gsSystemPath & "\Contents\Images\Temp_Back.png"
        If FileInUse(sImageName) = False Then CAD3.SaveBitmap(sImageName, giyMin, giyMax)

        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmGuideSheet"
        ' The guide sheet is opened directly as an MDI child of frmMain instead of through
        ' ShowForm.
        frmGuideSheet.MdiParent = frmMain
        frmGuideSheet.Show()
    End Sub

    Private Sub tbHelp_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbHelp.ItemClick
        ' Shown non-modally; BringToFront raises an already open help window above the other
        ' forms.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub tbHome_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbHome.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub tbSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbSave.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        ' Save and print hide this form instead of unloading it.
        HideForm()
        gsFormFlag = "frmSave"
        ShowForm()
    End Sub

    Private Sub tbPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbPrint.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmPrint"
        ShowForm()
    End Sub

    Private Sub tbZoomAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomAll.ItemClick
        ' The globals are used rather than CAD1 to CAD3, so after full screen the first call acts
        ' on frmFullScreen.CADAll.
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    Private Sub tbZoomWin_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomWin.ItemClick
        ' Only the main drawing control CAD1 gets the zoom-window tool.
        CAD1.ZoomWindowTool()
    End Sub

#End Region

End Class
