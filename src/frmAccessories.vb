' Hosts the accessories style editor: a CAD view, dimension combo boxes and a preview picture of
' the current style. On load it points the shared gActiveCAD at CAD1, fills the combo boxes, sets
' the drawing defaults and shows the style's PNG image and description. Each combo change is
' forwarded by control name and text to ComboBoxSelected, but only after loading finishes. Toolbar
' items record the current gsFormFlag in gsPrevFormLoadedFlag, hide or unload this form, set
' gsFormFlag to the target form and call ShowForm.
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars
Imports System.IO
Imports System.Reflection

Public Class frmAccessories
    ''' <summary>
    ''' Starts True so SelectedIndexChanged events raised while the combo boxes are being filled are
    ''' ignored; the Finally block in Load clears it.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim sImagePath As String
    ''' <summary>
    ''' Built by plain concatenation with no separator, so for a path of "Img\" and style "Tote" it
    ''' becomes "Img\Tote.png"; GetImageFilePath must therefore end with a separator.
    ''' </summary>
    Dim sImageName As String

#Region "Form Events"
    Private Sub frmEAccessories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' When gbHideForm is True, all of this setup is skipped and only the window sizing and
            ' zoom below run; the flag is then reset so the next load runs the full setup.
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                '----- Set up control defaults 
                gActiveCAD = CAD1
                gsFormFlag = "frmAccessories"
                ' SeamAll is reset to 0.5 on every full load.
                udtSetting.SeamAll = 0.5
                LoadAccessoriesControlArrays()
                LoadAccesoriesComboBoxes()
                '----- Set defaults
                CAD1.SetTextHeight(-1, udtText.TextHeight)
                CAD1.SetConstructionPoint(False)            '-- Set for no construction point
                CAD1.SetHandlePoint(False)                  '-- Set for no handle point
                CAD1.SetPreviewMode(False)                  '-- make sure preview mode is off for Catalog from creating wrong actions
                CAD1.ShowScrollBars(False)
                EnableControls()                           '-- Enable Edit controls
                UpdateStyle()
                sImagePath = GetImageFilePath()
                sImageName = sImagePath & udtStyle.StyleName & ".png"
                ' A missing style image leaves picFront as it was, instead of letting Load fail.
                If System.IO.File.Exists(sImageName) Then
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If

                ' An empty description keeps whatever text the box already holds.
                If udtStyle.Description <> "" Then txtStyleDescription.Text = udtStyle.Description
                grpPic.Text = "Style: " & udtStyle.StyleName
            End If
            ' Displays narrower than 1200 get a maximized form with no control box.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If
            gbHideForm = False
            CAD1.DelayZoomAllTool(50)

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmEAccessories_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
    End Sub

#End Region

#Region "Combo Selected"
    Private Sub ComboBoxes(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHeight.SelectedIndexChanged,
        cmbWidth.SelectedIndexChanged, cmbDepth.SelectedIndexChanged, cmbLength.SelectedIndexChanged,
        cmbStrapWidth.SelectedIndexChanged, cmbStrapLength.SelectedIndexChanged, cmbSeams.SelectedIndexChanged, cmbCircum.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub
        Dim sComboName As String = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Name
        Dim sUserChoice As String = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Text
        ' Passing the control's name and text lets a single routine handle all eight combo boxes.
        ComboBoxSelected(sComboName, sUserChoice)
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        ' Selected lengths are only gathered while gbSaveClickedFlag is set.
        If gbSaveClickedFlag Then GetSelectedLengths()
    End Sub

#End Region

#Region "Menu bar selections"

    Private Sub tbCatalog_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbCatalog.ItemClick
        ' Unlike the other items, this one disposes the form and leaves gsPrevFormLoadedFlag
        ' unchanged.
        Me.Dispose()
        gsFormFlag = "frmCatalog"
        ShowForm()
    End Sub

    Private Sub tbDecimal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbDecimal.ItemClick
        frmDecimal.ShowDialog()
    End Sub

    Private Sub btnFullScreen_ItemClick(sender As Object, e As EventArgs) Handles tbFullScreen.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
        gsFormFlag = "frmFullScreen"
        ShowForm()
        ' gActiveCAD is moved to the full-screen CAD only after ShowForm runs.
        gActiveCAD = frmFullScreen.CADAll
    End Sub

    Private Sub btnGuideSheet_ItemClick(sender As Object, e As EventArgs) Handles tbGuideSheet.ItemClick
        Application.DoEvents()
        gsPrevFormLoadedFlag = gsFormFlag
        HideForm()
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
        ' Home unloads the form instead of hiding it.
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

    Private Sub tbZoomAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomAll.ItemClick

        ' Zooms the active CAD and both front and back drawing CADs, not just CAD1.
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    Private Sub tbZoomWin_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbZoomWin.ItemClick
        CAD1.ZoomWindowTool()
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            If e.Page Is tabPatterns.TabPages(0) Then
            ElseIf e.Page Is tabPatterns.TabPages(1) Then
            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

#End Region

End Class
