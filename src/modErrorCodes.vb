''' <summary>
''' Reports exceptions by composing a text report of program title, last update, Windows version, an
''' optional comma-decimal note, date and time, the Err number with the routine name, and the
''' exception's message and source. GeneralError shows the report in a dialog through CustomBox and
''' then appends it to error.txt through ErrorLog. GeneralErrorNoDialog logs a shorter report to
''' errorND.txt through ErrorLogND without any dialog. Both loggers append using file number 1 and
''' can open the finished file afterwards.
''' </summary>
Module modErrorCodes
    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)

        'Modified 10/13/07 for Vista I think I already did most of this awhile back 
        'but I'm putting the winver info into the error.txt again

        'NOTE - ExecuteSQLCommand has a custom GeneralError routine 
        'to prevent stack overflow. See error routine for more information.

        Dim errString As String

        errString = udtGlobal.ProgramTitle & ControlChars.NewLine

        errString = errString & "Update: " & udtGlobal.LastUpdate & ControlChars.NewLine

        errString = errString & gsWinVer & ControlChars.NewLine

        ' Added only when iUnits is 1 and gbCommaSep is set; And evaluates both operands.
        If udtGlobal.iUnits = 1 And gbCommaSep Then
            errString = errString & "Units: " & udtGlobal.sUnits & " Decimal Setting: Comma" & ControlChars.NewLine
        End If

        errString = errString & "Date: " & DateString & " Time: " & TimeString
        errString = errString & ControlChars.NewLine & ControlChars.NewLine
        ' The number comes from the Visual Basic Err object rather than from theError.
        errString = errString & "Error " & CStr(Err.Number) & ": " & routineName & ControlChars.NewLine
        errString = errString & "Error: " & theError.Message & ControlChars.NewLine

        ' Only one level of inner exception is reported.
        If theError.InnerException IsNot Nothing Then
            errString = errString & "Error - Inner: " & theError.InnerException.Message & ControlChars.NewLine
        End If

        errString = errString & "Source: " & theError.Source & ControlChars.NewLine

        ' Kept separate so the support request appears in the dialog but not in the log.
        Dim errString2 As String = ControlChars.NewLine
        errString2 = errString2 & "Please record this error and contact technical support."

        CustomBox(errString & errString2, 1)

        ' The separator marks where one report ends in the append-only file.
        errString = errString & ControlChars.NewLine
        errString = errString & "*****************************************"

        ErrorLog(errString, False)

    End Sub

    ''' <summary>
    ''' Suited to unattended code: it builds the same report minus the units text and the inner
    ''' exception, and logs it with no dialog to wait on.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)

        'when not to show messagebox - i.e. in specifications timer - unattended

        Dim errString As String

        errString = udtGlobal.ProgramTitle & ControlChars.NewLine

        errString = errString & "Update: " & udtGlobal.LastUpdate & ControlChars.NewLine

        errString = errString & gsWinVer & ControlChars.NewLine

        If udtGlobal.iUnits = 1 And gbCommaSep Then
            errString = errString & "Decimal Setting: Comma" & ControlChars.NewLine
        End If

        errString = errString & "Date: " & DateString & " Time: " & TimeString
        errString = errString & ControlChars.NewLine & ControlChars.NewLine
        errString = errString & "Error " & CStr(Err.Number) & ": " & routineName & ControlChars.NewLine
        errString = errString & "Error: " & theError.Message & ControlChars.NewLine
        errString = errString & "Source: " & theError.Source & ControlChars.NewLine
        errString = errString & ControlChars.NewLine
        errString = errString & "*****************************************"

        ErrorLogND(errString, False)

    End Sub

    Friend Sub ErrorLogND(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)

        Dim nFileNum As Integer
        Dim sFName As String
        Dim bDel As Boolean

        sFName = gsSystemPath & "\errorND.txt"
        If FileIO.FileSystem.FileExists(sFName) And bDel Then
            Kill(sFName)
        End If

        nFileNum = 1
        ' Append mode adds to the end and creates the file if absent; WriteLine on a file number
        ' writes the string in double quotes.
        FileOpen(nFileNum, sFName, OpenMode.Append)
        WriteLine(nFileNum, ErrorMsg)                'The text to be written
        FileClose(nFileNum)

        ' Process.Start asks the shell to open the log with its associated program; the calls in
        ' this module pass False.
        If bShowFile Then
            If FileIO.FileSystem.FileExists(sFName) Then
                System.Diagnostics.Process.Start(sFName)
            End If
        End If

    End Sub

    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)

        'THIS FILE IS DEPRECATED

        Dim nFileNum As Integer
        Dim sFName As String
        Dim bDel As Boolean

        sFName = gsSystemPath & "\error.txt"
        If FileIO.FileSystem.FileExists(sFName) And bDel Then
            Kill(sFName)
        End If

        nFileNum = 1
        FileOpen(nFileNum, sFName, OpenMode.Append)
        WriteLine(nFileNum, ErrorMsg)    'The text to be written
        FileClose(nFileNum)

        If bShowFile Then
            If FileIO.FileSystem.FileExists(sFName) Then
                System.Diagnostics.Process.Start(sFName)
            End If
        End If

    End Sub

End Module
