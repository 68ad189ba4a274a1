Imports cyneRia

''' <summary>
''' The licence gate: the activation screen frmLicense and its refusal, evaluation mode, and the
''' encrypted fields of the Settings record.
''' </summary>
Public Class LicenceTests

    ''' <summary>Opens frmLicense in frmMain, as StatusChanged does without a licence record.</summary>
    Private Sub OpenActivationScreen()
        EnterProgram()
        StatusChanged(False)
        Pump()
        DialogTexts.Clear()
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedWithTheProgramsMessagesAndNothingPassesTheGate()
        OpenActivationScreen()
        Forms.frmLicense.txtLicenseID.Text = ""
        Forms.frmLicense.txtPassword.Text = ""
        Forms.frmLicense.btnActivate.PerformClick()
        Assert.Equal({"Please enter your product key. "}, DialogTexts)

        DialogTexts.Clear()
        Forms.frmLicense.txtLicenseID.Text = "12345"
        Forms.frmLicense.txtPassword.Text = "secret"
        Forms.frmLicense.btnActivate.PerformClick()
        Pump()
        Assert.Contains("Error: Invalid server response.", DialogTexts.Single())
        Assert.Contains("Invalid server response", TakeLoggedErrors())
        Assert.True(Forms.frmLicense.Visible)
        Assert.False(LoadLicenseRecord())
        Assert.Equal(0, udtGlobal.LicenseID)
        Assert.False(gbRetailMode)
    End Sub

    <Fact>
    Public Sub EvaluateGoesOnToTheHomeScreenInEvaluationMode()
        OpenActivationScreen()
        Dim frmActivation = Forms.frmLicense
        frmActivation.btnEvaluate.PerformClick()
        Pump()
        Assert.True(frmActivation.IsDisposed)
        Assert.True(Forms.frmWelcome.Visible)
        Assert.Same(Forms.frmMain, Forms.frmWelcome.MdiParent)
        Assert.Equal("frmWelcome", gsFormFlag)
        Assert.False(gbRetailMode)
        Assert.Equal("", TakeLoggedErrors())
    End Sub

    <Fact>
    Public Sub SettingsRecordFieldsReadBackOnlyUnderTheRecordsKey()
        EnterProgram()
        Dim sLocation As String = "", lTriggerCode As Integer
        GetCodes(sLocation, lTriggerCode)
        ' The key, the values and their types as SaveLicenseRecord writes and LoadLicenseRecord reads them.
        Dim sKey = sLocation & lTriggerCode
        Dim iCompNo As Integer = DecryptString128Bit(EncryptString128Bit(54321, sKey), sKey)
        Dim bStatus As Boolean = DecryptString128Bit(EncryptString128Bit(True, sKey), sKey)
        Assert.Equal(54321, iCompNo)
        Assert.True(bStatus)
        Assert.Equal(udtGlobal.Program, DecryptString128Bit(EncryptString128Bit(udtGlobal.Program, sKey), sKey))
        Assert.NotEqual(udtGlobal.Program, DecryptString128Bit(EncryptString128Bit(udtGlobal.Program, sKey), "other"))

        ' A field changed by hand is reported and reads as nothing, so the record fails the check.
        Assert.Null(DecryptString128Bit("tampered", sKey))
        Assert.Contains("DecryptString128Bit", TakeLoggedErrors())
    End Sub

End Class
