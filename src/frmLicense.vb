''' <summary>
''' The activation screen that StatusChanged opens when there is no licence record. The product key
''' is activated online; without activation the program goes on in evaluation mode.
''' </summary>
Public Class frmLicense

    Private sMsg As String

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the licence ID and password, with a new session code and this computer's number, to
    ''' ActivateOnline, which shows the server's refusal itself. Once activated, the licence record
    ''' and settings are saved, the user's details are posted if given, and the record decides the
    ''' next screen.
    ''' </summary>
    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click

        Dim iLicenseID As Integer
        Dim sPassword As String
        Dim iSessionCode As Integer
        Dim iCompNo As Integer
        Dim bActivated As Boolean

        Try
            If txtLicenseID.Text = "" Or Not IsNumeric(txtLicenseID.Text) Or txtPassword.Text = "" Then
                sMsg = "Please enter your product key. "
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            iLicenseID = CInt(txtLicenseID.Text)
            sPassword = txtPassword.Text

            iSessionCode = New Random().Next(10000, 100000)
            iCompNo = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)

            Cursor = Cursors.WaitCursor
            bActivated = ActivateOnline(iLicenseID, sPassword, iSessionCode, iCompNo)
            Cursor = Cursors.Default

            If bActivated Then

                udtGlobal.LicenseID = iLicenseID
                udtGlobal.LicensePW = sPassword
                udtGlobal.SessionCode = iSessionCode.ToString
                udtGlobal.Name = txtName.Text
                udtGlobal.Telephone = txtTelephone.Text
                udtGlobal.Email = txtEmail.Text
                SaveLicenseRecord(iCompNo)
                UpdateSettings()

                ' only for users who give their details
                If txtName.Text <> "" Or txtEmail.Text <> "" Then
                    PostUserData(iLicenseID, sPassword, txtName.Text, txtTelephone.Text, txtEmail.Text)
                End If

                Me.Dispose()
                StatusChanged(LoadLicenseRecord())

            End If

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Sub

    ''' <summary>
    ''' Goes on to the home screen without a licence: evaluation mode, gbRetailMode stays False.
    ''' </summary>
    Private Sub btnEvaluate_Click(sender As Object, e As EventArgs) Handles btnEvaluate.Click

        Me.Dispose()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

End Class
