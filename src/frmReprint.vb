Imports System.IO

''' <summary>
''' Lists the print layouts that the print screen keeps in Contents\Reprints\SE\ and reprints the
''' one picked through RePrintStyle (modShowAllPatterns). Opened from the yardage calculator it
''' lists the layouts of Contents\Reprints\YC\ and reprints through RePrintYCStyle (modYCFileTools).
''' </summary>
Public Class frmReprint

    ''' <summary>
    ''' Set once in Load from the screen that opened this one, and it picks the folder, the reprint
    ''' routine and the screen Done returns to.
    ''' </summary>
    Private bYardage As Boolean
    ''' <summary>
    ''' List names are appended to this path directly, so it must end with a separator, as the
    ''' yardage path does.
    ''' </summary>
    Private sFolder As String

    Private Sub frmReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        bYardage = (gsPrevFormLoadedFlag = "frmYardage")
        If bYardage Then sFolder = gsSystemPath & "\Contents\Reprints\YC\" Else sFolder = gsReprintsPath
        FillList()
        frmMain.Cursor = Cursors.Default
    End Sub

    Private Sub FillList()
        lstReprints.Items.Clear()
        ' A missing folder leaves the list empty rather than raising an error.
        If Directory.Exists(sFolder) Then
            For Each sFile As String In Directory.GetFiles(sFolder)
                ' Only file names are listed; printing and deleting rebuild the full path from
                ' sFolder.
                lstReprints.Items.Add(Path.GetFileName(sFile))
            Next
        End If
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' SelectedIndex is -1 when no entry is picked.
        If lstReprints.SelectedIndex < 0 Then
            CustomBox("Please select a layout from the list.", 1)
            Exit Sub
        End If
        Try
            If bYardage Then
                RePrintYCStyle(sFolder & CStr(lstReprints.SelectedItem))
            Else
                RePrintStyle(sFolder & CStr(lstReprints.SelectedItem))
            End If
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    Private Sub btnDelete_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        If lstReprints.SelectedIndex < 0 Then Exit Sub
        ' Only a CustomBox result of 2 deletes the file.
        If CustomBox("Delete the selected layout?", 2) = 2 Then
            File.Delete(sFolder & CStr(lstReprints.SelectedItem))
            ' Refilling the list from disk drops the deleted entry.
            FillList()
        End If
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        ' Done returns to the yardage calculator when opened from it, and to the home screen
        ' otherwise.
        If bYardage Then gsFormFlag = "frmYardage" Else gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
