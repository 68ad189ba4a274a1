Imports System.IO

''' <summary>
''' The open command (2086) of the yardage calculator: picks a layout that SaveYCFile saved in the
''' Layouts folder and opens it in the calculator. To edit it, its fabric rectangle and layout text
''' are erased; to reprint it, they stay.
''' </summary>
Public Class frmYCOpen

    Private sLayoutPath As String = gsSystemPath & "\Layouts\"

    Private Sub frmYCOpen_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        lstLayouts.Items.Clear()
        If Directory.Exists(sLayoutPath) Then
            For Each sFile As String In Directory.GetFiles(sLayoutPath, "*.lyt")
                lstLayouts.Items.Add(Path.GetFileName(sFile))
            Next
        End If
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        If lstLayouts.SelectedIndex < 0 Then Exit Sub
        Try
            gActiveCAD.ClearDrawing()
            gActiveCAD.LoadLAS(sLayoutPath & CStr(lstLayouts.SelectedItem))
            gActiveCAD.ZoomAllTool()
            udtGlobal.LayoutName = GetFileNameWithoutExtension(CStr(lstLayouts.SelectedItem))
            udtLayout.OpenedExisting = True
            frmYardage.sbDrawingName.Caption = "Drawing Name: " & udtGlobal.LayoutName
            giUndoLevel = 0
            gbDrawingHasChanged = False
            Me.Close()

            If CustomBox("Delete the existing fabric rectangle and layout text to edit this layout?", 2) = 2 Then
                EraseWalls()
                EraseText()
            End If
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
