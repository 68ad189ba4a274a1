Imports System.IO

''' <summary>
''' The yardage calculator: pattern pieces are laid out in CAD1 on a fabric rectangle to find the
''' fabric length a style needs. Each toolbar button holds in its Tag the command id that
''' ProcessYCCommands (modYCCommands) runs, through TrackUndo so that the command can be undone;
''' the zoom ids go to ProcessZoomCommands. The Layout Setup panel sets the fabric of modYardage.
''' </summary>
Public Class frmYardage

    Private Sub frmYardage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = "frmYardage"
            ' The help index lists the yardage topics only while this flag is set.
            gsHelpFlag = Me.Name
            gActiveCAD = CAD1
            giUndoLevel = 0
            glCurrUserTool = 0
            gbLayoutSet = False
            gbDrawingHasChanged = False
            ' Copy, flip, rotate and text wait for a fabric layout.
            EnableToolbox(False)

            cboSpread.Properties.Items.Add("Flat")
            cboSpread.Properties.Items.Add("Folded")
            If udtLayout.SpreadType = 1 Then cboSpread.SelectedIndex = 1 Else cboSpread.SelectedIndex = 0
            cboFabricWidth.Text = CStr(udtLayout.DisplayWidth)
            cboGoalLength.Text = CStr(udtLayout.DisplayLength)
            cboTopSelvage.Text = CStr(udtLayout.DisplayTopSelvage)
            cboBottomSelvage.Text = CStr(udtLayout.DisplayBottomSelvage)

            sbDrawingName.Caption = "Drawing Name: " & udtGlobal.LayoutName
            If udtGlobal.OpenYC Then OpenSavedStyle()
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the patterns of the style just saved, which SavzalvaNia writes to LastSavePath as
    ''' StyleName_ChartName.las, turned 90 degrees and moved above the fabric.
    ''' </summary>
    Private Sub OpenSavedStyle()
        Dim sFile As String = udtGlobal.LastSavePath & udtStyle.StyleName & "_" & udtMeas.ChartName & ".las"

        udtGlobal.OpenYC = False
        If Not File.Exists(sFile) Then Exit Sub
        CAD1.ClearDrawing()
        CAD1.LoadLAS(sFile)
        udtGlobal.LayoutName = udtStyle.StyleName
        udtLayout.OpenedExisting = False
        sbDrawingName.Caption = "Drawing Name: " & udtGlobal.LayoutName
        CAD1.SelectAll()
        RotatePattern(90)
        CAD1.DeSelectAll()
        ArrangzalvaNia()
    End Sub

    Private Sub tsYC_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsYC.ItemClicked
        Dim lTool As Long

        Try
            If e.ClickedItem Is btnSetup Then
                grpSetup.Visible = Not grpSetup.Visible
            ElseIf e.ClickedItem Is btnReprint Then
                gsPrevFormLoadedFlag = gsFormFlag
                HideForm()
                gsFormFlag = "frmReprint"
                ShowForm()
            ElseIf e.ClickedItem Is btnHelp Then
                frmHelp.Show()
                frmHelp.BringToFront()
            ElseIf e.ClickedItem Is btnHome Then
                gsPrevFormLoadedFlag = gsFormFlag
                UnloadForm()
                gsFormFlag = "frmWelcome"
                ShowForm()
            Else
                lTool = CLng(e.ClickedItem.Tag)
                If lTool >= 2270 And lTool <= 2277 Then
                    glCurrZoomTool = lTool
                    ProcessZoomCommands()
                Else
                    ' Saving clears the flag again.
                    gbDrawingHasChanged = True
                    glCurrUserTool = lTool
                    TrackUndo()
                End If
            End If
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    ''' <summary>
    ''' The text tool (2241) waits for this click: the text the user types goes where the click fell.
    ''' </summary>
    Private Sub CAD1_MouseDown(sender As Object, e As MouseEventArgs) Handles CAD1.MouseDown
        Dim dpMin, dpMax, dpText As Point2d
        Dim sText As String

        If glCurrUserTool <> 2241 Then Exit Sub
        Try
            ' The zoom window fills the control, so the click in pixels maps linearly into it.
            GetCurrentZoomBP(dpMin, dpMax)
            dpText.X = dpMin.X + e.X * (dpMax.X - dpMin.X) / CAD1.ClientSize.Width
            dpText.Y = dpMax.Y - e.Y * (dpMax.Y - dpMin.Y) / CAD1.ClientSize.Height
            sText = InputBox("Enter the text to place on the layout.", udtGlobal.ProgramTitle)
            If sText <> "" Then
                CAD1.SetTextHeight(-1, 1.0#)
                AddTextBP(dpText, sText)
            End If
            CAD1.AbortTool()
            glCurrUserTool = 0
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the fabric from the setup panel, in display units, and draws its rectangle.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Try
            With udtLayout
                .DisplayWidth = Val(cboFabricWidth.Text)
                .DisplayLength = Val(cboGoalLength.Text)
                .DisplayTopSelvage = Val(cboTopSelvage.Text)
                .DisplayBottomSelvage = Val(cboBottomSelvage.Text)
                .FWidth = .DisplayWidth / udtGlobal.dUnits
                .FLength = .DisplayLength / udtGlobal.dUnits
                .TopSelvage = .DisplayTopSelvage / udtGlobal.dUnits
                .BottomSelvage = .DisplayBottomSelvage / udtGlobal.dUnits
                .SpreadType = cboSpread.SelectedIndex
                .sSpread = cboSpread.Text
            End With

            If udtLayout.FWidth <= 0 Or udtLayout.FLength <= 0 Then
                CustomBox("Please enter a fabric width and a goal length greater than 0.", 1)
                Exit Sub
            End If

            EraseWalls()
            DrawYardageRectangle()
            AddSpreadText()
            gbLayoutSet = True
            gbDrawingHasChanged = True
            EnableToolbox(True)
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

End Class
