''' <summary>
''' Shows all pattern pieces of the current style in one drawing, CADAll, to measure and compare
''' them. Each button of the left toolbar holds in its Tag the command id that ProcessCommands
''' (modCADCommands) runs; the menu items are named after the garment toolbar commands that
''' GarmentToolbars (modMenuItems) runs. Clicks on CADAll go to CADMouseDown for the align and
''' mirror steps.
''' </summary>
Public Class frmFullScreen

    Private Sub frmFullScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
    End Sub

    ''' <summary>
    ''' Runs whenever the screen is shown, also when ShowForm shows it again after HideForm hid
    ''' it, so the drawing is always that of the current style.
    ''' </summary>
    Private Sub frmFullScreen_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            ' The help index lists the full screen topics only while this flag is set.
            gsHelpFlag = Me.Name
            ' The patterns are drawn on this screen's controls.
            gActiveCAD = CADAll
            LoadFullScreenArrays()
            glCurrUserTool = 0
            lblCmd.Text = String.Empty
            UpdateStyle()
            CADAll.ZoomAllTool()
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    Private Sub tsTools_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsTools.ItemClicked
        glCurrUserTool = CInt(e.ClickedItem.Tag)
        ProcessCommands()
    End Sub

    Private Sub mnuFullScreen_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuFullScreen.ItemClicked
        If e.ClickedItem Is mnuBack Then
            ' Back to the style screen that opened this one; ShowForm shows it again as it was.
            gbFullScreenFlag = False
            Me.Hide()
            gsFormFlag = gsPrevFormLoadedFlag
            ShowForm()
        Else
            GarmentToolbars(e.ClickedItem.Name)
        End If
    End Sub

    Private Sub CADAll_MouseDown(sender As Object, e As MouseEventArgs) Handles CADAll.MouseDown
        Dim dpMin As Point2d
        Dim dpMax As Point2d

        Dim dpClick As Point2d
        Dim sText As String

        ' The zoom window fills the control, so the click in pixels maps linearly into it.
        GetCurrentZoomBP(dpMin, dpMax)
        dpClick.X = dpMin.X + e.X * (dpMax.X - dpMin.X) / CADAll.ClientSize.Width
        dpClick.Y = dpMax.Y - e.Y * (dpMax.Y - dpMin.Y) / CADAll.ClientSize.Height
        If glCurrUserTool = 2241 Then
            ' The text tool waits for this click: the text the user types goes where it fell.
            sText = InputBox("Enter the text to place on the pattern.", udtGlobal.ProgramTitle)
            If sText <> "" Then AddTextBP(dpClick, sText)
            CADAll.AbortTool()
            glCurrUserTool = 0
            lblCmd.Text = String.Empty
        Else
            CADMouseDown(dpClick.X, dpClick.Y)
        End If
    End Sub

End Class
