''' <summary>
''' What comes after a save: frmSave hides itself and shows this screen. From here the saved style
''' is printed, opened in the yardage calculator (udtGlobal.OpenYC makes frmYardage open it), its
''' summary sent to technical support, or the user goes home.
''' </summary>
Public Class frmSaveNext

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        GoToScreen("frmPrint")
    End Sub

    Private Sub btnYardage_Click(sender As Object, e As EventArgs) Handles btnYardage.Click
        udtGlobal.OpenYC = True
        GoToScreen("frmYardage")
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        gsSendFlag = Me.Name
        frmEmail.ShowDialog()
    End Sub

    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles btnHome.Click
        GoToScreen("frmWelcome")
    End Sub

    ''' <summary>
    ''' Closes this screen and the hidden save screen, then shows the one sFormFlag names.
    ''' </summary>
    Private Sub GoToScreen(ByVal sFormFlag As String)
        Me.Close()
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = sFormFlag
        ShowForm()
    End Sub

End Class
