' Handles the skirt form's option combo boxes, toolbar buttons, style-option tree and pattern
' tabs. While bIsLoading is set, combo and tree events are ignored; otherwise they forward the
' combo's name and text, or the tree's root tag, option tag and index, to the routines that apply
' the choice to the pattern. The toolbar switches screens through the shared gsFormFlag. Catalog,
' Charts, Defaults and Home dispose this form first, while Full Screen, Guide Sheet, Save and
' Print save the current flag in gsPrevFormLoadedFlag and hide it. Zoom and a LAS export act on
' the shared CAD controls.
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports System.IO

Imports System.Reflection
Imports System.IO.Path
Imports CADEngine.NET
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.Data.ExpressionEditor
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraTab

Partial Public Class frmSkirts
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One handler serves every option combo box, and ComboBoxSelected tells them apart only by
    ''' control name, so renaming a combo changes the key it receives.
    ''' </summary>
    Private Sub ComboBoxes(sender As Object, e As EventArgs) Handles cmbPanelWidth.SelectedIndexChanged, cmbStretch.SelectedIndexChanged, cmbCbExtension.SelectedIndexChanged, cmbCfExtension.SelectedIndexChanged, cmbFlareDepth.SelectedIndexChanged, cmbLength.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbWaistband.SelectedIndexChanged, cmbFlare.SelectedIndexChanged, cmbNumPleats.SelectedIndexChanged, cmbSkirtGathers.SelectedIndexChanged, cmbKickPleat.SelectedIndexChanged, cmbSeams.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbYokeDepth.SelectedIndexChanged, cmbSsMove.SelectedIndexChanged, cmbCfDrop.SelectedIndexChanged, cmbCbDrop.SelectedIndexChanged, cmbLowWaist.SelectedIndexChanged, cmbSsDrop.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged, cmbBDartPosition.SelectedIndexChanged, cmbFLDartLength.SelectedIndexChanged, cmbBLDartLength.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbLPocketWidth.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktBag.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbUPocketHeight.SelectedIndexChanged, cmbUPocketWidth.SelectedIndexChanged

        ' Without this check, filling the combos during load would push each value back through
        ' ComboBoxSelected.
        If Not bIsLoading Then
            Dim sName As String = CType(sender, ComboBoxEdit).Name
            Dim sValue As String = CType(sender, ComboBoxEdit).Text
            ComboBoxSelected(sName, sValue)
        End If

    End Sub

#Region "Toolbar Events"

    Private Sub tbCatalog_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCatalog.ItemClick
        ' The form is disposed rather than hidden, and gsPrevFormLoadedFlag is left as it was,
        ' unlike the Save, Print and Full Screen buttons.
        Me.Dispose() 'Kill this form.
        gsFormFlag = "frmCatalog"
        ShowForm()
    End Sub

    Private Sub btnChart_ItemClick(sender As Object, e As EventArgs) Handles tbCharts.ItemClick
        Me.Dispose() 'Kill this form.
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    Private Sub btnDefaults_ItemClick(sender As Object, e As EventArgs) Handles tbDefaults.ItemClick
        Me.Dispose() 'Kill this form.
        gsFormFlag = "frmDefaults"
        ShowForm()
    End Sub

    Private Sub tbDecimal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbDecimal.ItemClick
        ' Opened modally, so this form waits until the dialog closes.
        frmDecimal.ShowDialog()
    End Sub

    Private Sub btnEaseChart_ItemClick(sender As Object, e As EventArgs) Handles tbEase.ItemClick
        frmEase.ShowDialog()
    End Sub

    Private Sub btnFullScreen_ItemClick(sender As Object, e As EventArgs) Handles tbFullScreen.ItemClick

        ' The current flag is recorded before switching, and the form is only hidden, not
        ' disposed.
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmFullScreen"
        ShowForm()
        ' After the full-screen form is shown, its CAD control becomes gActiveCAD, so later Zoom
        ' All and export calls act on it.
        gActiveCAD = frmFullScreen.CADAll


    End Sub

    Private Sub btnGuideSheet_ItemClick(sender As Object, e As EventArgs) Handles tbGuideSheet.ItemClick

        ' This origin is passed to SaveBitmap for both the front and back images.
        Dim giLeft As Long = 0
        Dim giTop As Long = 0

        ' Pending UI messages are processed before the drawings are captured.
        Application.DoEvents()

        sImageName = gsSystemPath & "\Contents\Images\Temp_Front.png"
        ' Each image is written only when FileInUse returns False; otherwise the file already at
        ' that path is left as it is.
        If FileInUse(sImageName) = False Then
            CAD2.SaveBitmap(sImageName, giLeft, giTop)
        End If

        sImageName = gsSystemPath & "\Contents\Images\Temp_Back.png"
        If FileInUse(sImageName) = False Then
            CAD3.SaveBitmap(sImageName, giLeft, giTop)
        End If

        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()

        ' A new guide sheet is created on each click as an MDI child of frmMain, instead of being
        ' opened through ShowForm.
        Dim gf As New frmGuideSheet
        gsFormFlag = "frmGuideSheet"
        gf.MdiParent = frmMain
        gf.Show()

    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles tbHelp.ItemClick
        ' BringToFront also raises a help window that is already open.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles tbHome.ItemClick
        Me.Dispose() 'Kill this form.
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles tbSave.ItemClick
        ' Follows the same hide-and-remember steps as Full Screen, so gsPrevFormLoadedFlag names
        ' this form.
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

#End Region

#Region "Menu Bar Events"

    'Variables used for changing the style options.
    Private Sub tvStyleOptions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvStyleOptions.AfterSelect
        ' Any error goes to GeneralError with this method's name, and Finally makes the tree
        ' visible again even after a failure.
        Try
            ' Cleared first, so selecting a root node leaves sNodeText empty.
            sNodeText = ""
            If Not bIsLoading Then
                ' The tree is hidden while the option is applied and shown again in Finally.
                tvStyleOptions.Visible = False 'Supress the UI.

                Dim iChildren As Integer = 0
                Dim i As Integer = 0

                ' Only child nodes count as options; selecting a root node (one with no parent)
                ' changes nothing.
                If tvStyleOptions.SelectedNode.Parent IsNot Nothing Then
                    sNodeText = tvStyleOptions.SelectedNode.Tag
                    sRootNode = tvStyleOptions.SelectedNode.Parent.Tag

                    iChildren = tvStyleOptions.SelectedNode.Parent.GetNodeCount(True) 'Total number of nodes. 
                    ' The chosen option gets image 2 and its siblings get image 1. For example,
                    ' picking the third of four options gives images 1, 1, 2, 1.
                    For i = 0 To iChildren - 1 'Set all other nodes to ImageIndex 1.
                        If tvStyleOptions.SelectedNode.Parent.Nodes.Item(i).IsSelected = False Then
                            tvStyleOptions.SelectedNode.Parent.Nodes.Item(i).ImageIndex = 1
                        Else
                            tvStyleOptions.SelectedNode.Parent.Nodes.Item(i).ImageIndex = 2
                        End If
                    Next

                    'Return the choice from the treeview and assign it to the structure.
                    SetTreeListOptions(sRootNode, sNodeText, tvStyleOptions.SelectedNode.Index)
                    ' This runs after SetTreeListOptions has stored the choice, so the options
                    ' enabled for this root group match the new selection before UpdateStyle runs.
                    EnableStyleTreeOptions(sRootNode)
                    'Apply the changes to the pattern.
                    UpdateStyle()
                End If
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            tvStyleOptions.Visible = True 'Turn back on the form UI.
            ' The cursor is set back to the default whatever happened above.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            Dim sFilePath As String
            ' The first tab needs no preparation.
            If e.Page Is tabPatterns.TabPages(0) Then

            ElseIf e.Page Is tabPatterns.TabPages(1) Then

                sFilePath = gsSystemPath & "\Contents\HTML\Summary.html"

                ' A BodyType of 2 builds the children's summary, 1 builds the men's, and any other
                ' value builds the women's.
                Select Case udtGlobal.BodyType
                    Case Is = 2
                        HTMLDesignSettingsChildren()
                    Case Is = 1
                        HTMLDesignSettingsMen()
                    Case Else
                        HTMLDesignSettingsWomen()
                End Select
                ' The browser navigates only if the file exists; otherwise it keeps showing what
                ' it had before.
                If File.Exists(sFilePath) Then
                    webSummary.Navigate(sFilePath)
                End If
            ElseIf e.Page Is tabPatterns.TabPages(2) Then
                sFilePath = gsSystemPath & "\Contents\HTML\Defaults.html"
                ' The defaults page is built for the current garment type before navigating.
                DefaultSettingsHTML(giGarmentType)
                If File.Exists(sFilePath) Then
                    webDefaults.Navigate(sFilePath)
                End If
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub tbZoomAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomAll.ItemClick
        ' The active CAD control and both the front and back drawing controls are zoomed to show
        ' everything.
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    Private Sub tbZoomWin_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomWin.ItemClick
        CAD1.ZoomWindowTool()
    End Sub

    ''' <summary>
    ''' Suffix counter for exported LAS files; it starts at 0 for each form instance and only
    ''' increases.
    ''' </summary>
    Private r As Integer
    Private Sub txtChartName_ItemClick(sender As Object, e As ItemClickEventArgs) Handles txtChartName.ItemClick
        ' In release mode the export does nothing.
        If gbReleaseMode = True Then Exit Sub

        ' Preview mode is turned off on every drawing before saving; the sleeve and collar
        ' controls are checked for Nothing first because they may not exist.
        gActiveCAD.SetPreviewMode(False)
        CAD2.SetPreviewMode(False)
        CAD3.SetPreviewMode(False)
        If CADSleeve IsNot Nothing Then CADSleeve.SetPreviewMode(False)
        If CADCollar IsNot Nothing Then CADCollar.SetPreviewMode(False)

        ' For a style named Style with r at 0, this gives Style_0.las under Contents. The next
        ' click gives Style_1.las, so earlier exports are not overwritten.
        Dim sFileName As String = gsSystemPath & "\Contents\" & udtStyle.StyleName & "_" & r & ".las"
        gActiveCAD.SaveLAS(sFileName)
        r += 1

    End Sub

#End Region

End Class
