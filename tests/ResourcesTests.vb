Imports System.IO
Imports cyneRia

''' <summary>
''' What every screen needs to open: its designer resources, and the folders and files beside the
''' program that the screens read and write.
''' </summary>
Public Class ResourcesTests

    <Fact>
    Public Sub EveryScreenBuildsItsControlsFromItsResources()
        EnterProgram()
        Dim lstFailed As New List(Of String)
        For Each tScreen In GetType(frmMain).Assembly.GetTypes().Where(Function(t) t.IsSubclassOf(GetType(Form)) AndAlso Not t.IsAbstract)
            Try
                ' The constructor runs the designer's InitializeComponent, which loads the resources.
                DirectCast(Activator.CreateInstance(tScreen, True), Form).Dispose()
            Catch exBuild As Exception
                lstFailed.Add(tScreen.Name & ": " & If(exBuild.InnerException, exBuild).Message)
            End Try
        Next
        Assert.Empty(lstFailed)
        ' Screens built outside their opening (ShowForm) may log drafting errors: not this test's.
        TakeLoggedErrors()
    End Sub

    <Fact>
    Public Sub TheProgramFolderHoldsTheFoldersAndSymbolLibrariesTheScreensUse()
        EnterProgram()
        For Each sFolder In {"Contents\HTML\css", "Contents\Images", "Contents\Undo", "Contents\Reprints\SE", "Contents\Reprints\YC",
                             "Summaries\Images", "Patterns", "Charts\Photos", "Layouts", "Help"}
            Assert.True(Directory.Exists(Path.Combine(gsSystemPath, sFolder.Replace("\", "/"))), sFolder)
        Next
        ' LoadDrawingSymbolFiles loads these from the body type's drawings folder, unchecked.
        Dim iBodyType = udtGlobal.BodyType
        Try
            For Each iBody In {0, 1, 2, 3}
                udtGlobal.BodyType = iBody
                GetDataSources()
                For Each sLibrary In {"TopSymbols", "DartSymbols", "NecklineSymbols", "SleeveSymbols", "PocketSymbols", "SkirtSymbols",
                                      "HemlineSymbols", "PantSymbols", "PantHemlines", "FoundationSymbols", "BraSymbols", "PantySymbols",
                                      "SwimwearSymbols", "InfantSymbols", "InfantAccessoriesSymbols"}
                    Assert.True(File.Exists(gsDrawingsPath.Replace("\", "/") & sLibrary & ".las"), gsDrawingsPath & sLibrary)
                Next
            Next
        Finally
            udtGlobal.BodyType = iBodyType
            GetDataSources()
        End Try
    End Sub

End Class
