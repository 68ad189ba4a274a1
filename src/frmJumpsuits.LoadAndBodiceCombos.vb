' Drives the jumpsuit style form: the load handler wires the global CAD and form references, fills
' the style and component combo boxes, then redraws the style and shows its saved preview picture.
' Each combo handler turns the chosen text into a value in internal units by dividing by
' udtGlobal.dUnits, stores it in udtSetting and calls UpdateStyle. The shared bIsLoading flag
' links the two halves: while it is True, every combo handler returns at once, so filling the
' combos during load never writes settings or redraws.
Imports System.IO

Partial Public Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEJumpsuits_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' When gbHideForm is True the whole setup is skipped, but the window sizing, status
            ' text and zoom calls below still run.
            If gbHideForm = False Then

                ' Set before any combo is filled, so SelectedIndexChanged events raised by the
                ' Load calls below are ignored by the handlers in this class.
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                ' CAD1 becomes the active drawing, while CAD2 and CAD3 are registered globally as
                ' the front and back drawings.
                gActiveCAD = CAD1

                CADSleeve = CADSleeve
                CADCollar = CADCollar

                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                gsFormFlag = "frmJumpsuits"
                giComponentFlag = 1

                LoadJumpsuitControlArrays()
                LoadStyleComboCounts()
                LoadStyleComboOptions()

                LoadETopsComboBoxes()
                LoadESleeveComboBoxes()
                LoadECollarComboBoxes()
                LoadEEaseComboBoxes()

                LoadDrawingSymbolFiles()

                gbFlareCf = False

                ' The side box pleat needs at least 2 units of length below the hip. For example,
                ' FinLength 10 and HipDepth 9 gives 10 < 11, so the box is disabled and unchecked
                ' and the style flag is cleared.
                If udtSetting.FinLength < udtSetting.HipDepth + 2 Then
                    chkSfBoxPleat.Enabled = False
                    chkSfBoxPleat.Checked = False
                    udtStyle.SideBoxPleat = False
                Else
                    chkSfBoxPleat.Enabled = True
                End If

                EnableControls()
                UpdateStyle()

                ' The preview is looked up as the style name plus ".png" in the image folder. If
                ' no such file exists, the picture box is left as it was.
                sImagePath = GetImageFilePath()
                sImageName = sImagePath & udtStyle.StyleName & ".png"
                If File.Exists(sImageName) Then
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If

                If udtStyle.Description <> "" Then txtStyleDescription.Text = udtStyle.Description
                ' An empty tree makes Nodes(0) throw, which the Catch below reports.
                tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
                grpPic.Text = "Style: " & udtStyle.StyleName
                gbLoadStyle = False
                bIsLoading = False

            End If

            ' Screens narrower than 1200 get a maximized window without a control box, whether or
            ' not setup ran.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            sbChartName.Text = "Chart Name: " & udtMeas.ChartName

            frmMain.Cursor = Cursors.Default
            ' Reset so the next load of the form runs the full setup again.
            gbHideForm = False

            ' Only the three main views are zoomed here; Resize also zooms the sleeve and collar
            ' views.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)

        Catch ex As Exception
            ' Errors are passed on with this method's name rather than rethrown.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Runs even after an error, so neither the wait cursor nor the loading flag is left set.
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Every resize re-zooms all five CAD views, each with the same delay argument of 50.
    ''' </summary>
    Private Sub frmEJumpsuits_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CAD1.DelayZoomAllTool(50)
        CADSleeve.DelayZoomAllTool(50)
        CADCollar.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        ' Selected lengths are collected only while the save-click flag is set.
        If gbSaveClickedFlag Then GetSelectedLengths()
    End Sub

    Private Sub cmbArmhole_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbArmhole.SelectedIndexChanged
        If Not bIsLoading Then
            ' Combo text is in display units. For example, with dUnits 2.54 the text "5.08" is
            ' stored as 2. CDbl throws on non-numeric text, and nothing here catches it.
            udtSetting.ArmDropSetting = CDbl(cmbArmhole.Text) / udtGlobal.dUnits
            udtSetting.Armdrop = udtSetting.ArmDropSetting
            ' Both armhole-dependent globals are zeroed before the redraw, and the arm drop and
            ' its setting are kept equal.
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBustPt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBustPt.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.DartPtHorz = CDbl(cmbBustPt.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbButton_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbButton.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ButtonWidth = CDbl(cmbButton.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbCbExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCbExtension.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CbExtension = CDbl(cmbCbExtension.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbCfExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCfExtension.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CfExtension = CDbl(cmbCfExtension.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbCfLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCfLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CfLength = CDbl(cmbCfLength.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbFYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFYokeDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.FYokeDepth = CDbl(cmbFYokeDepth.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBYokeDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.BYokeDepth = CDbl(cmbBYokeDepth.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbFUDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFUDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            ' The combo's FU/FL/BU/BL names map onto the setting's UF/LF/UB/LB fields, in swapped
            ' letter order.
            udtSetting.UFDartLength = CDbl(cmbFUDartLength.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbFLDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFLDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.LFDartLength = CDbl(cmbFLDartLength.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBUDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBUDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.UBDartLength = CDbl(cmbBUDartLength.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBLDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBLDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.LBDartLength = CDbl(cmbBLDartLength.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbDartOverride_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDartOverride.SelectedIndexChanged
        If Not bIsLoading Then
            ' Like the other handlers, the override is stored in internal units, and the whole
            ' style is redrawn on every change.
            udtSetting.DartOverride = CDbl(cmbDartOverride.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

End Class
