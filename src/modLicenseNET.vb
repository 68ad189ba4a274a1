Imports System.Data.SqlServerCe

''' <summary>
''' Server calls for activation, status and registration, plus the encrypted Settings record kept in
''' the ini file. The ini file is opened as a password-protected SQL Server Compact database.
''' </summary>
Module modLicenseNET

    ''' <summary>
    ''' The AutomationClientErrorCode value that is answered with the two-computer message.
    ''' </summary>
    Friend Const NO_MORE_SOFTWARE_KEYS As Integer = 7

    ''' <summary>
    ''' result is module-level and keeps its value between calls. When the web call fails,
    ''' ActivateOnline returns whatever an earlier call stored.
    ''' </summary>
    Private result As Boolean
    Private iErr As Integer
    Private sMsg As String
    ''' <summary>
    ''' sessioncode and compno go to the server as UserCode1 and UserCode2 and are passed again to
    ''' ValidateTriggerCode, so both steps see the same values. Returns True only when trigger
    ''' validation passes.
    ''' </summary>
    Friend Function ActivateOnline(ByVal ilicenseID As Integer, ByVal spassword As String, sessioncode As Integer, compno As Integer) As Boolean

        Dim InstallationCode As Integer
        Dim UnlockCode1 As Integer
        Dim UnlockCode2 As Integer
        Dim lTriggerCode As Integer
        Dim iAct1 As Integer
        Dim iAct2 As Integer
        Dim sPW As String = ""

        ' check our license on the website
        ' return code to determine what actions to take

        ' validate license ID and password

        ' get trigger code
        GetCodes(sPW, lTriggerCode)

        ' set url
        Const sURL As String = "https://www.viewerhost.example/SL/getcode.asp"

        ' declare wfc
        Dim wfcCall As New com.softwarekey.Client.Compatibility.ProtectionPLUS4.GetTcData(sURL)
        wfcCall.LicenseID = ilicenseID
        wfcCall.Password = spassword
        wfcCall.UserCode1 = sessioncode
        wfcCall.UserCode2 = compno
        Dim bCallSucceeded As Boolean = wfcCall.CallWebForm()

        Dim sServerMsg As String

        ' Evaluate the result.  Use wfcCall.AutomationClientErrorCode if bCallSucceeded is false to get the automation client result code.
        If bCallSucceeded Then

            ' return activation codes
            iAct1 = wfcCall.ActivationCode1
            iAct2 = wfcCall.ActivationCode2

            ' optional text
            sServerMsg = wfcCall.LicenseUpdate

            ' Validate the trigger code result
            result = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.ValidateTriggerCode(iAct1, iAct2, sessioncode, compno, lTriggerCode, InstallationCode, UnlockCode1, UnlockCode2)

        Else

            ' Otherwise report the error code.
            iErr = wfcCall.AutomationClientErrorCode

            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            ' Only the listed codes show a message. 9001, 9010 and any other code fail without
            ' one.
            Select Case iErr

                ' product key incorrect
                Case 8, 100

                    sMsg = "The product key is not correct not correct.  Please check and re-enter."
                    ActivationError(sMsg)

                ' license not found (could be a digit reversal)
                Case 9001

                ' invalid server response (usually dns problem)
                Case 9105

                    sMsg = "Invalid server response.  The program is unable to connect to the server for activation.  Please try again later or contact technical support for assistance."
                    ActivationError(sMsg)

                Case 9010

                Case 9106

                    sMsg = "A firewall or other security device is blocking access to the activation server.  If you are unable to disable the device, please choose to activate manually via email or telephone."
                    ActivationError(sMsg)

                ' issue with more than two computers using the program
                Case NO_MORE_SOFTWARE_KEYS

                    sMsg = "This program has already been activated on two computers.  Please deactivate the program on one computer to move it to a new computer or contact technical support for assistance."
                    ActivationError(sMsg)

            End Select

        End If

        ActivateOnline = result

    End Function
    ''' <summary>
    ''' The result of CallWebForm is not checked, so a failed post is silent. Exceptions go to
    ''' GeneralError.
    ''' </summary>
    Friend Sub PostUserData(ByVal iLicenseID As Integer, ByVal sPassword As String,
                            ByVal sName As String, ByVal sTelephone As String, ByVal sEmail As String)

        ' post data to website for users who choose to let us record their information

        Try
            ' URL pointing to the page
            Dim sURL As String = "https://www.viewerhost.example/SL/postregdata.asp"

            Dim wfcCall As New com.softwarekey.Client.Compatibility.ProtectionPLUS4.PostRegData(sURL)

            ' Set parameters
            wfcCall.LicenseID = iLicenseID
            wfcCall.Password = sPassword
            wfcCall.LastName = sName
            wfcCall.Phone = sTelephone
            wfcCall.Email = sEmail
            ' Call
            Dim bCallSucceeded As Boolean = wfcCall.CallWebForm()

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Sub
    ''' <summary>
    ''' Status "RET" or "FRD" shows a message, deletes the ini file and ends the program. Any other
    ''' status, or a failed call, changes nothing.
    ''' </summary>
    Friend Sub GetCurrentLicenseStatus()

        ' used to record current license status

        Dim sIniFile As String
        Dim sMsg As String

        Dim sURL As String = "https://www.viewerhost.example/SL/getlicensestatus.asp"

        Try
            Dim wfcCall As New com.softwarekey.Client.Compatibility.ProtectionPLUS4.GetLicenseStatus(sURL)
            wfcCall.LicenseID = udtGlobal.LicenseID
            wfcCall.Password = udtGlobal.LicensePW
            Dim bCallSucceeded As Boolean = wfcCall.CallWebForm()

            ' Evaluate the result.
            Dim strResult As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' Spelled differently from GetINIFile's "eP001.ini". Windows file names are not
            ' case-sensitive, so both name the same file.
            sIniFile = gsSystemPath & "\" & "ep001.ini"

            If bCallSucceeded Then

                Select Case wfcCall.Status

                    Case "RET"

                        ' license was returned for credit

                        sMsg = "Our records indicate that this software license was returned for credit. " & _
                            "Contact support@vendorsite.example for assistance."
                        ActivationError(sMsg)

                        ' kill ini file if it exists
                        If System.IO.File.Exists(sIniFile) = True Then
                            ' Without this file, StartProgram sends the next startup straight to
                            ' the activation screen.
                            Kill(sIniFile)
                        End If

                        ' end program
                        End

                    Case "FRD"

                        ' license was revoked

                        sMsg = "This software license has been revoked. " & _
                            "Contact support@vendorsite.example for assistance."
                        ActivationError(sMsg)

                        ' kill ini file if it exists
                        If System.IO.File.Exists(sIniFile) = True Then
                            Kill(sIniFile)
                        End If

                        ' end program
                        End

                End Select

            Else

                ' no connection; status should be noted for later
                Dim iErrCode As Integer = wfcCall.AutomationClientErrorCode

            End If

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Sub
    ''' <summary>
    ''' Shows title, update, Windows version, date, time and the error, then appends the same text
    ''' and a separator line to the error log. The program keeps running.
    ''' </summary>
    Friend Sub ActivationError(ByVal sError As String)

        ' used to display activation errors
        ' record in error log
        ' errors logged here do not stop the progarm from running

        Dim sMsg As String

        sMsg = udtGlobal.ProgramTitle & vbCrLf
        sMsg = sMsg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        sMsg = sMsg & gsWinVer & vbCrLf
        sMsg = sMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        sMsg = sMsg & "Error: " & sError & vbCrLf

        Dim sOptional As String = vbCrLf & "Please record this error and contact technical support."

        CustomBox(sMsg & sOptional, 1)

        sMsg = sMsg & vbCrLf & "*****************************************"
        ErrorLog(sMsg, False)

    End Sub

    ''' <summary>
    ''' Writes the computer number, an active flag and the program code, each encrypted, into the
    ''' Settings row for udtGlobal.Program. This is an UPDATE only: if no row for Program exists,
    ''' nothing is written.
    ''' </summary>
    Friend Sub SaveLicenseRecord(ByVal iCompNo As Integer)

        ' this sub is called when the program is first activated
        ' future calls to settings will load and decrypt settings

        ' at the moment revolves around existence of license record
        ' if record exists we use computerID to ensure that the
        ' license is not moved to different computer

        Dim sINIFile As String
        Dim sCompNo As String
        Dim sStatus As String
        Dim sCode As String
        Dim sLocation As String = ""
        Dim oConnection As SqlCeConnection
        Dim sQuery As String
        Dim oCMDSQL As New SqlCeCommand
        Dim bActive As Boolean = True
        Dim lTriggerCode As Integer

        ' create ini file name record
        sINIFile = GetINIFile()

        ' get ini file name and password
        GetCodes(sLocation, lTriggerCode)

        ' create connection string
        Dim conxString As String = "Data Source=" & gsSystemPath & "\" & sINIFile & ";Password=" & sLocation & ";"

        ' set sCode to last field value for standard computerID
        Dim sCodes As String = udtGlobal.LicensePW & udtGlobal.Program

        oConnection = New SqlCeConnection(conxString)

        Try
            ' encrypt fields
            sLocation = sLocation & lTriggerCode

            ' LoadLicenseRecord compares these three values with the current computer number,
            ' True, and udtGlobal.Program.
            sCompNo = EncryptString128Bit(iCompNo, sLocation)
            sStatus = EncryptString128Bit(bActive, sLocation)
            sCode = EncryptString128Bit(udtGlobal.Program, sLocation)

            ' open database connection
            oCMDSQL.Connection = oConnection
            oConnection.Open()

            ' overwrite record; there is only one record in the table and only one ini
            sQuery = "UPDATE Settings SET CompNo = @CompNo, Status = @Status" & _
                     ", Code = @Code, LicenseID = " & udtGlobal.LicenseID & _
                     ", Password = @Password" & _
                     " WHERE Program = @Program"

            ' execute query
            oCMDSQL.CommandText = sQuery
            oCMDSQL.Parameters.AddWithValue("@CompNo", If(sCompNo, ""))
            oCMDSQL.Parameters.AddWithValue("@Status", If(sStatus, ""))
            oCMDSQL.Parameters.AddWithValue("@Code", If(sCode, ""))
            oCMDSQL.Parameters.AddWithValue("@Password", If(udtGlobal.LicensePW, ""))
            oCMDSQL.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            oCMDSQL.ExecuteNonQuery()

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            oConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Also loads LicenseID and LicensePW into udtGlobal. Returns True only when the stored
    ''' computer number, status and code all match this machine and program. Any exception returns
    ''' False after GeneralError.
    ''' </summary>
    Friend Function LoadLicenseRecord() As Boolean

        Dim oConnection As SqlCeConnection
        Dim sINIFile As String
        Dim sLocation As String = ""
        Dim sQuery As String
        Dim sCodes As String
        Dim sFields(3) As String
        Dim iCompNo As Integer
        Dim bStatus As Boolean
        Dim sCode As String = ""
        Dim lTriggerCode As Integer
        Dim oDataTable As New DataTable
        Dim oRow As DataRow

        sINIFile = GetINIFile()

        ' get ini file name and password
        GetCodes(sLocation, lTriggerCode)

        ' create connection string
        Dim conxString As String = "Data Source=" & gsSystemPath & "\" & sINIFile & ";Password=" & sLocation & ";"

        ' set code
        ' computerID is programmatically generated
        Dim sActivationCode As String = udtGlobal.LicensePW & udtGlobal.Program

        Dim iTempCode As Integer

        ' set default results to false
        LoadLicenseRecord = False

        oConnection = New SqlCeConnection(conxString)

        Try

            ' define query to retrieve most recent record
            sQuery = "SELECT * FROM Settings WHERE Program = @Program"

            ' query DB
            Dim oAdapter = New SqlCeDataAdapter(sQuery, oConnection)
            oAdapter.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            oAdapter.Fill(oDataTable)

            ' get current row; select all unique records
            If oDataTable.Rows.Count <> 0 Then
                oRow = oDataTable.Rows(0)

                ' get ID and Password
                If Not DBNull.Value.Equals(oRow("LicenseID")) Then
                    udtGlobal.LicenseID = CInt(oRow("LicenseID"))
                End If
                If Not DBNull.Value.Equals(oRow("Password")) Then
                    udtGlobal.LicensePW = oRow("Password")
                End If

                ' exit function and try to activate again
                ' needed because at times there is mismatchs
                If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = "" Then
                    Exit Function
                End If

                ' get computerID data from encrypted fields
                If Not DBNull.Value.Equals(oRow("CompNo")) Then
                    sFields(0) = oRow("CompNo")
                End If
                If Not DBNull.Value.Equals(oRow("Status")) Then
                    sFields(1) = oRow("Status")
                End If
                If Not DBNull.Value.Equals(oRow("Code")) Then
                    sFields(2) = oRow("Code")
                End If

            End If

            ' append trigger code to get tempPW
            sCodes = sLocation & lTriggerCode

            ' decrypt fields; must test for null ref exception
            If Not sFields(0) Is Nothing And sFields(0) <> "" And sFields(0) <> "0" Then
                iCompNo = DecryptString128Bit(sFields(0), sCodes)
            End If

            If Not sFields(1) Is Nothing And sFields(1) <> "" And sFields(1) <> "0" Then
                bStatus = DecryptString128Bit(sFields(1), sCodes)
            End If

            If Not sFields(2) Is Nothing And sFields(2) <> "" And sFields(2) <> "0" Then
                sCode = DecryptString128Bit(sFields(2), sCodes)
            End If

            ' check to see if we have a compNo.  if not the checks will fail
            ' if if the decrypt fields changes, the checks will fail
            ' in this case we should return a new license record

            ' generate a version 2 userCode2 value
            iTempCode = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)

            ' test result
            If iCompNo = iTempCode And bStatus = True _
                And sCode = udtGlobal.Program Then
                ' return valid ID
                udtGlobal.ComputerID = iCompNo
                ' license is found
                LoadLicenseRecord = True
            End If

            Exit Function

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            oDataTable.Dispose()
        End Try

    End Function
    Friend Function GetDownloadLink() As String

        ' used for download patterns
        ' note this cannot change as we cannot control updates already distributed

        ' document and return link to specified location

        GetDownloadLink = "https://www.vendorsite.example/Updates/ePViewer.html"

    End Function
    Friend Function GetReleaseNotesLink() As String

        ' used to check for updates

        ' document and return link to specified location

        GetReleaseNotesLink = "https://www.vendorsite.example/Updates/ePReleaseNotes.html"

    End Function
    Friend Function GetUpdateLink() As String

        ' used to check for updates

        ' document and return link to specified location

        GetUpdateLink = "https://www.vendorsite.example/Updates/version/ePUpdate.html"

    End Function
    ''' <summary>
    ''' These values serve as the ini database password, part of the encryption key and the
    ''' activation trigger code. Changing either makes existing ini files unreadable or their fields
    ''' undecryptable.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)

        ' used to return DB passwords and trigger code for license activation

        sPassword = "YOUR_DATABASE_PASSWORD"
        lTriggerCode = 37684

    End Sub
    Friend Function GetEULALink() As String

        ' retrun link to EULA document
        ' this code returns string relative to current path

        GetEULALink = gsSystemPath & "\Help\ePEula.pdf"

    End Function
    ''' <summary>
    ''' Returns only the file name. Callers prefix gsSystemPath.
    ''' </summary>
    Friend Function GetINIFile() As String

        ' return .ini file name
        ' we always used the default eP001.ini value

        GetINIFile = "eP001.ini"
        Exit Function

    End Function
    ''' <summary>
    ''' Only copies LicenseID and LicensePW from the Settings row for udtGlobal.Program. Nothing is
    ''' verified here. With no row, the globals keep their current values.
    ''' </summary>
    Friend Sub GetLicenseID()

        ' used to return initial licenseID
        ' used to activate program

        Dim sINIFile As String
        Dim sLocation As String = ""
        Dim sQuery As String
        Dim sCode As String
        Dim iCode As Integer
        Dim oDataTable As New DataTable
        Dim oRow As DataRow

        ' create ini file name record
        sINIFile = GetINIFile()

        ' get ini file name and password
        GetCodes(sLocation, iCode)

        ' create connection string
        Dim conxString As String = "Data Source=" & gsSystemPath & "\" & sINIFile & ";Password=" & sLocation & ";"

        ' set sCode to last field value for standard computerID
        sCode = udtGlobal.LicensePW & udtGlobal.Program

        Dim oConnection As New SqlCeConnection(conxString)

        Try

            ' define query to retrieve most recent record
            sQuery = "SELECT * FROM Settings WHERE Program = @Program"

            ' query DB
            Dim oAdapter = New SqlCeDataAdapter(sQuery, oConnection)
            oAdapter.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            oAdapter.Fill(oDataTable)

            ' get current row; select all unique records
            If oDataTable.Rows.Count <> 0 Then
                oRow = oDataTable.Rows(0)

                ' get ID and Password
                If Not DBNull.Value.Equals(oRow("LicenseID")) Then
                    udtGlobal.LicenseID = CInt(oRow("LicenseID"))
                End If
                If Not DBNull.Value.Equals(oRow("Password")) Then
                    udtGlobal.LicensePW = oRow("Password")
                End If

            End If

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            oDataTable.Dispose()
        End Try

    End Sub
End Module
