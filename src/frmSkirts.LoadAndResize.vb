' Sets up the skirt pattern form and keeps its CAD views fitted to their windows. On load, unless
' the hide flag is set, it points the global CAD references at the three drawing controls and sets
' the garment type and component. It then fills the control arrays, style combos, ease combos and
' symbol files before enabling controls and applying the style. Resizing re-zooms all five CAD
' controls, and selecting objects in CAD1 reads lengths only while the save-clicked flag is set.
Imports System.IO
Imports System.Drawing
Imports CADEngine.NET
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraTab
Imports CADEngine.NET.CADControl

Partial Public Class frmSkirts
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmESkirts_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            If gbHideForm = False Then
                ' bIsLoading is cleared both after setup and in Finally, so it is reset even when
                ' a setup step throws.
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                CADUPocket = CADUPocket
                CADLPocket = CADLPocket

                gsFormFlag = "frmSkirts"

                giGarmentType = ePattern.eSkirt
                giComponentFlag = eComponent.cDrawPattern

                'Load ControlArrays
                LoadSkirtControlArrays()

                'LOAD STYLE DEFAULTS IN ROUTINE
                LoadStyleComboCounts()
                LoadStyleComboOptions()

                'LOAD COMBOBOXES
                LoadESkirtComboBoxes()
                LoadEEaseComboBoxes()

                LoadDrawingSymbolFiles()

                EnableControls()
                UpdateStyle()

                sImagePath = GetImageFilePath()
                ' The image path is the folder plus the style name plus ".png", so a style named A
                ' gives the folder followed by A.png.
                sImageName = sImagePath & udtStyle.StyleName & ".png"

                ' If no such file exists, picFront keeps whatever image it already had.
                If File.Exists(sImageName) = True Then
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If

                If udtStyle.Description <> "" Then
                    txtStyleDescription.Text = udtStyle.Description
                End If

                tvStyleOptions.SelectedNode = tvStyleOptions.Nodes.Item(0)
                grpPic.Text = "Style: " & udtStyle.StyleName
                txtStyleDescription.Text = udtStyle.Description
                bIsLoading = False
            End If

            ' On displays narrower than 1200 the form is maximised and the control box is hidden,
            ' whether or not setup ran.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            txtChartName.Caption = "Chart Name: " & udtMeas.ChartName

            frmMain.Cursor = Cursors.Default
            ' Clearing the flag makes the next load run the full setup.
            gbHideForm = False

            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
        Catch ex As Exception
            ' The current method's name is passed with the exception so the report shows where it
            ' failed.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmESkirts_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        CAD1.DelayZoomAllTool(50)
        CADUPocket.DelayZoomAllTool(50)
        CADLPocket.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub
    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        If gbSaveClickedFlag = True Then
            GetSelectedLengths()
        End If
    End Sub

End Class
