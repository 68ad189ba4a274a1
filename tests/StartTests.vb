Imports cyneRia

Public Class StartTests

    <Fact>
    Public Sub StartWithoutALicenceOpensTheActivationScreenInTheMainWindow()
        EnterProgram()
        StartProgram()
        Pump()
        Assert.True(Forms.frmMain.IsMdiContainer)
        Assert.Equal(udtGlobal.ProgramTitle, Forms.frmMain.Text)
        Assert.True(Forms.frmLicense.Visible)
        Assert.Same(Forms.frmMain, Forms.frmLicense.MdiParent)
        Assert.Equal("", TakeLoggedErrors())
    End Sub

End Class
