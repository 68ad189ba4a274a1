Imports cyneRia

Public Class StartTests

    <Fact>
    Public Sub StartWithoutALicenceOpensTheActivationScreenInTheMainWindow()
        EnterProgram()
        DialogTexts.Clear()
        StartProgram()
        Pump()
        ' No connection here: IsConnectionAvailable fails without a dialog, and the start goes on.
        Assert.False(gbInternetConnection)
        Assert.Empty(DialogTexts)
        Assert.True(Forms.frmMain.IsMdiContainer)
        Assert.StartsWith(udtGlobal.ProgramTitle, Forms.frmMain.Text)
        Assert.True(Forms.frmLicense.Visible)
        Assert.Same(Forms.frmMain, Forms.frmLicense.MdiParent)
        Assert.Equal("", TakeLoggedErrors())
    End Sub

End Class
