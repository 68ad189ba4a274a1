Imports cyneRia

Public Class StartTests

    <Fact>
    Public Sub MainWindowIsTheMdiParentOfTheScreens()
        Dim f As New frmMain()
        Assert.True(f.IsMdiContainer)
        f.Dispose()
    End Sub

End Class
