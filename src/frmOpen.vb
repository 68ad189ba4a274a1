Imports System.IO

''' <summary>
''' The open command (2084) of the full screen: picks a pattern file (.las) from the last open
''' folder, previews it, and opens it in CADAll in place of the drawing there, ungrouped unless
''' the box is cleared.
''' </summary>
Public Class frmOpen

    ''' <summary>
    ''' The list is refilled each time the form is shown, so it reflects the folder's current
    ''' contents.
    ''' </summary>
    Private Sub frmOpen_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then FillList()
    End Sub

    ''' <summary>
    ''' Only bare file names are listed, so SelectedFile rebuilds the full path from LastOpenPath. A
    ''' missing folder leaves the list empty.
    ''' </summary>
    Private Sub FillList()
        lblFolder.Text = udtGlobal.LastOpenPath
        lstFiles.Items.Clear()
        If Directory.Exists(udtGlobal.LastOpenPath) Then
            For Each sFile As String In Directory.GetFiles(udtGlobal.LastOpenPath, "*.las")
                lstFiles.Items.Add(Path.GetFileName(sFile))
            Next
        End If
    End Sub

    ''' <summary>
    ''' An item must be selected, so both callers check SelectedIndex first.
    ''' </summary>
    Private Function SelectedFile() As String
        Return Path.Combine(udtGlobal.LastOpenPath, CStr(lstFiles.SelectedItem))
    End Function

    ''' <summary>
    ''' The dialog starts in the last folder. A new choice is stored globally, so it becomes the
    ''' starting point next time. Cancel changes nothing.
    ''' </summary>
    Private Sub btnFolder_Click(sender As Object, e As EventArgs) Handles btnFolder.Click
        FBD1.SelectedPath = udtGlobal.LastOpenPath
        If FBD1.ShowDialog() = DialogResult.OK Then
            udtGlobal.LastOpenPath = FBD1.SelectedPath
            FillList()
        End If
    End Sub

    Private Sub lstFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFiles.SelectedIndexChanged
        If lstFiles.SelectedIndex < 0 Then Exit Sub
        CADPreview.ClearDrawing()
        CADPreview.LoadLAS(SelectedFile())
        CADPreview.ZoomAllTool()
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        If lstFiles.SelectedIndex < 0 Then Exit Sub
        Try
            CADAll.ClearDrawing()
            CADAll.LoadLAS(SelectedFile())
            ' Every loaded item is selected and exploded, and then the selection is cleared.
            If chkUngroup.Checked Then
                CADAll.SelectAll()
                CADAll.ExplodeTool()
                CADAll.DeSelectAll()
            End If
            CADAll.ZoomAllTool()
            glCurrUserTool = 0
            Me.Close()
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
