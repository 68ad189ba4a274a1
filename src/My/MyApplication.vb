Imports DevExpress.Skins
Imports DevExpress.UserSkins


Namespace My
Partial Friend Class MyApplication

    Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
        ' A startup error is reported but not rethrown, and Cancel is left unset, so the main
        ' window still opens.
        Try

            udtGlobal.ProgramTitle = "zalvaNia© Viewer"
            udtGlobal.ProgramShortName = "zalvaNia"
            udtGlobal.Program = "EP1"
            udtGlobal.LastUpdate = "January 01, 2026"

            gbReleaseMode = True

            '///First enable skins
            SkinManager.Default.RegisterAssembly(GetType(BonusSkins).Assembly)
            ' Startup runs before the main form is created, so skins are enabled here for frmMain
            ' to use them.
            SkinManager.EnableFormSkins()
            SkinManager.EnableFormSkinsIfNotVista()
            SkinManager.EnableMdiFormSkins()
            udtGlobal.SkinName = "Metropolis"

            GetDataSources()

            'adjust culture to make sure other DLL handle numbers correctly
            GetCurrentCulture()

            '///Load Settings
            'Loads all needed global variables
            LoadSettings()

            StartProgram()

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMsg, ex)
        End Try
    End Sub

    Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        ' Runs in the first instance when the program is launched again, bringing its window
        ' forward instead of opening a second copy.
        My.Application.MainForm.Activate()
    End Sub

    ''' <summary>
    ''' Reports the error with the name of the method at the top of the stack, then clears
    ''' ExitApplication so the program keeps running.
    ''' </summary>
    Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        Dim st As New StackTrace(e.Exception, True)
        ' Get the top stack frame
        Dim sf As StackFrame = st.GetFrame(0)
        ' Get the line number from the stack frame
        Dim ln = st.GetFrame(0).GetFileLineNumber().ToString()
        ' Get the method name
        Dim mb = sf.GetMethod()
        Dim strMsg As String = "Method: " & mb.Name
        GeneralError(strMsg, e.Exception)
        '///Don't exit program
        e.ExitApplication = False
    End Sub
End Class
End Namespace
