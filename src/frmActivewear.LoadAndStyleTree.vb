' Opening the activewear style screen wires the shared CAD and garment globals to this form, fills
' every option list, zeroes the move, drop and crotch offsets for a new style, then enables
' controls, redraws and shows the stored preview image. The bIsLoading flag links the two
' handlers: while it is set, the tree selection made during load applies nothing. Afterwards, each
' option picked in the tree is passed to SetTreeListOptions, which is followed by a redraw.
Imports System.IO

Partial Public Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEActivewear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            If gbHideForm = False Then

                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                ' The globals are assigned before any loader runs, so every call below sees this
                ' form as the active garment screen.
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                gsFormFlag = "frmActivewear"
                giGarmentType = 10
                giComponentFlag = 1

                'Initializations

                LoadActivewearControlArrays()
                LoadEActivewearComboBoxes()
                LoadStyleComboCounts()
                LoadStyleComboOptions()
                LoadETopsComboBoxes()
                LoadESleeveComboBoxes()
                LoadECollarComboBoxes()
                LoadEEaseComboBoxes()
                LoadDrawingSymbolFiles()

                gbFlareCf = False

                ' A saved style keeps its stored offsets; only a new style starts from zero.
                If gbLoadStyle = False Then
                    With udtSetting
                        .SSMove = 0
                        .CfDrop = 0
                        .CbDrop = 0
                        .SsDrop = 0
                        .FCrotchHeight = 0
                        .BCrotchHeight = 0
                        .FCrotchWidth = 0
                        .BCrotchWidth = 0
                        .FCrotchExt = 0
                        .BCrotchExt = 0
                    End With
                End If

                gbArmholeFlag = False
                gbCrotchToolFlag = False
                EnableControls()
                UpdateStyle()

                sImagePath = GetImageFilePath()
                ' The image is the folder path plus the style name plus ".png". If no such file
                ' exists, the picture box is left as it was.
                sImageName = sImagePath & udtStyle.StyleName & ".png"
                If File.Exists(sImageName) Then
                    picFront.Image = Nothing
                    picFront.Load(sImageName)
                End If

                If udtStyle.Description <> "" Then
                    txtStyleDescription.Text = udtStyle.Description
                End If

                ' This fires AfterSelect, but bIsLoading is still true and the first node is a
                ' root, so nothing is applied.
                tvStyleOptions.SelectedNode = tvStyleOptions.Nodes.Item(0)
                grpPic.Text = "Style: " & udtStyle.StyleName
                txtStyleDescription.Text = udtStyle.Description
                bIsLoading = False

            End If

            ' This check runs even when gbHideForm skipped initialization, so small screens always
            ' get a maximized form without a control box.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            frmMain.Cursor = Cursors.Default
            ' Clearing the flag means the next load runs the full initialization.
            gbHideForm = False

            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' The Finally block clears the loading flag and cursors even after GeneralError has
            ' reported a failure.
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub EnableControls()

        ' Only the Fitting Leotard style changes anything here; any other style leaves the
        ' controls' states untouched.
        Select Case udtStyleText.UStyle
            Case Is = "Fitting Leotard"
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbSleeveElbowDepth.Enabled = False
                cmbSleeveElbowCir.Enabled = False
                cmbSleeveCuffWidth.Enabled = False
                grpCollarStyle.Visible = False
        End Select


    End Sub

    ''' <summary>
    ''' Applies the option picked in the style tree and redraws, as the other style screens do.
    ''' The chosen option gets image 2 and its siblings image 1.
    ''' </summary>
    Private Sub tvStyleOptions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvStyleOptions.AfterSelect
        Try
            ' Selections made while loading, and category (root) nodes, change nothing.
            If bIsLoading Or tvStyleOptions.SelectedNode.Parent Is Nothing Then Exit Sub
            ' The parent's Tag names the category. It is passed along with the option's Tag and
            ' its position among its siblings.
            Dim sRootNode As String = tvStyleOptions.SelectedNode.Parent.Tag
            For Each Nodx As TreeNode In tvStyleOptions.SelectedNode.Parent.Nodes
                ' For example, if the third of four siblings is picked, that node gets image 2 and
                ' the other three get image 1.
                Nodx.ImageIndex = If(Nodx.IsSelected, 2, 1)
            Next
            SetTreeListOptions(sRootNode, tvStyleOptions.SelectedNode.Tag, tvStyleOptions.SelectedNode.Index)
            EnableStyleTreeOptions(sRootNode)
            UpdateStyle()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Class
