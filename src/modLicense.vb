Imports System.Data.SqlServerCe

''' <summary>
''' Startup sequence. It reads the local settings file, refreshes the license status online, then
''' shows frmMain and one child screen.
''' </summary>
Module modLicense

    ' Purpose : Module Containing Start Up

    Private sMsg As String
    Private sFileName As String

    ''' <summary>
    ''' If an exception is thrown before StatusChanged, GeneralError handles it and this routine
    ''' shows no form.
    ''' </summary>
    Friend Sub StartProgram()

        Try

            ' note if call fails computer is not licensed
            ' we can stil use the program
            ' but certain features are not available
            ' such as pdf creation and PAM export

            ' set internet flag
            gbInternetConnection = IsConnectionAvailable()

            ' make sure we have an ep001.ini file
            ' we didn't always include it in prior versions
            ' even though we always made it during initial installation

            sFileName = gsSystemPath & "\" & GetINIFile()

            Dim bResult As Boolean

            ' GetLicenseID must run before GetCurrentLicenseStatus, because the status call sends
            ' the LicenseID and LicensePW read from the settings file. The status call may end the
            ' program.
            If System.IO.File.Exists(sFileName) = True Then

                ' do we have a licenseID
                GetLicenseID()

                ' check current license status
                If gbInternetConnection = True Then
                    ' update status
                    GetCurrentLicenseStatus()
                End If

                ' load license record
                bResult = LoadLicenseRecord()

            Else

                ' show activation screen
                bResult = False

            End If

            ' A result of False opens frmLicense.
            StatusChanged(bResult)

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Sub
    ''' <summary>
    ''' frmMain is shown first so the child forms can use it as MdiParent. Exactly one of
    ''' frmSettings, frmWelcome or frmLicense is opened.
    ''' </summary>
    Sub StatusChanged(ByVal result As Boolean)

        ' if not activated then set result to false
        ' i.e. user changed computerID

        frmMain.Show()

        ' A missing ID or password forces the activation screen even when LoadLicenseRecord
        ' returned True.
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "" Then
            result = False
        End If

        If result = True Then

            ' allow use
            gbRetailMode = True

            ' get purchased patterns
            ' this code forces us to load ListBox on frmGoToStyle
            ' we only get them if we have an internet connection
            If gbInternetConnection = True And gbRetailMode = True Then

                ' gbRetailMode was set just above, so only the connection flag decides here.
                GetPatterns()

            End If

            ' check for updates
            If gbInternetConnection = True Then

                If CheckForUpdate() = True Then
                    gbShowUpdate = True
                    frmSettings.MdiParent = frmMain
                    frmSettings.Show()
                Else
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.Show()
                End If
            Else
                frmWelcome.MdiParent = frmMain
                frmWelcome.Show()
            End If

        Else

            ' display license screen
            frmLicense.MdiParent = frmMain
            frmLicense.Show()

        End If

        frmMain.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Asks the server for purchased items, adds unlicensed ones and their fit-garment names to
    ''' Licenses, then adds the free styles once.
    ''' </summary>
    Friend Sub GetPatterns()

        ' run during program statup
        ' to download purchased patterns

        Dim sItems As String
        Dim iCount As Integer
        Dim iStart As Integer
        Dim sName As String = ""
        Dim iSearch As Integer
        Dim iItem As Integer

        Try

            Dim sURL As String = "https://www.viewerhost.example/SL/getregdata.asp"

            Dim wfcCall As New com.softwarekey.Client.Compatibility.ProtectionPLUS4.GetRegData(sURL)
            wfcCall.LicenseID = udtGlobal.LicenseID
            wfcCall.Password = udtGlobal.LicensePW
            Dim bCallSucceeded As Boolean = wfcCall.CallWebForm()

            ' Evaluate the result.
            If bCallSucceeded Then

                ' return a string and then parse it to see if it has a libDesignID
                ' if not record jpg is returned
                sItems = wfcCall.UserDefinedString5

                ' remove any trailing spaces
                sItems = RTrim(sItems)
                sItems = RTrim(sItems)

                ' Items are counted by commas, so each item must be followed by one. For example,
                ' "A-W,B-M," gives two items, "A-W" and "B-M". Text after the last comma is not
                ' read.
                iCount = InstrCount(sItems, ",")

                ' The array gets iCount + 1 slots, but both loops stop at iCount - 1.
                ReDim gsItemList(iCount)

                ' get itemNo and record type
                For iItem = 0 To iCount - 1
                    ' An iStart of 0 marks the first pass. Later passes resume one past the
                    ' previous comma.
                    If iStart = 0 Then
                        iStart = 1
                    Else
                        iStart = iSearch + 1
                    End If
                    iSearch = InStr(iStart, sItems, ",")
                    If iSearch > 0 Then
                        sName = Mid(sItems, iStart, iSearch - iStart)
                    End If
                    ' An empty field between two commas leaves its slot Nothing.
                    If sName <> "" Then
                        gsItemList(iItem) = sName
                    End If
                Next iItem

                ' loop through array items
                For iItem = 0 To iCount - 1

                    ' look for items not licensed
                    ' if GetDesignID was returned then license in case it is not add both
                    ' for example if user purchases item 18122 we will have both entries in Licenses table
                    If IsLicensed(gsItemList(iItem)) = False Then
                        ' update licenses to reflect newly purchased license
                        UpdateLicenseDB(gsItemList(iItem))
                        ' see if get designID is available
                        sName = GetFitGarmentName(gsItemList(iItem))
                        ' UpdateLicenseDB skips names already in Licenses, so repeated runs add no
                        ' duplicates.
                        If sName <> "" Then
                            UpdateLicenseDB(sName)
                        End If
                    End If

                Next iItem

                ' as of version 5.1 add some free styles to licensing
                If udtGlobal.LicensedFree = False Then

                    ' Runs once per settings file. LicensedFree is set and saved right after these
                    ' inserts, so later startups skip them. Only reached when the server call
                    ' succeeded.
                    UpdateLicenseDB("D1108-W")
                    UpdateLicenseDB("P1108-W")
                    UpdateLicenseDB("W1102-W")
                    UpdateLicenseDB("P1106-M")
                    UpdateLicenseDB("T1102-M")
                    UpdateLicenseDB("T1112-C")
                    UpdateLicenseDB("P1108-C")
                    UpdateLicenseDB("Y1100-A")
                    UpdateLicenseDB("Y1101-A")

                    udtGlobal.LicensedFree = True
                    UpdateSettings()

                End If

                ' Messages appear only when started from frmSettings. The startup run stays
                ' silent.
                If gsFormFlag = "frmSettings" Then
                    sMsg = "All purchased patterns have been added to viewer."
                    CustomBox(sMsg, 1)
                End If

            Else
                If gsFormFlag = "frmSettings" Then
                    sMsg = "The program was unable to download purchased patterns.  Please contact technical support for assistance."
                    CustomBox(sMsg, 1)
                End If
            End If

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Sub
    ''' <summary>
    ''' Also returns False when the query fails, after GeneralError, so UpdateLicenseDB still
    ''' attempts the insert.
    ''' </summary>
    Private Function CheckForStyleRecord(ByVal sItemID As String) As Boolean

        ' returns true if style already exists
        ' false if it needs added

        Dim oConnection As New SqlCeConnection(gsPatternsConn)
        Dim sQuery As String
        Dim oDataTable As New DataTable

        CheckForStyleRecord = False

        Try

            sQuery = "SELECT * FROM Licenses WHERE StyleName = @StyleName"

            Dim oAdapter As New SqlCeDataAdapter(sQuery, oConnection)
            oAdapter.SelectCommand.Parameters.AddWithValue("@StyleName", If(sItemID, ""))
            oAdapter.Fill(oDataTable)

            ' style is already in table
            If oDataTable.Rows.Count <> 0 Then
                CheckForStyleRecord = True
                Exit Function
            End If

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)

        Finally
            oDataTable.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Inserts only when StyleName is not yet present. Each row carries the current LicenseID and
    ''' password, and LoadLicensedPatternsListBox filters on that LicenseID.
    ''' </summary>
    Friend Sub UpdateLicenseDB(ByVal sItemID As String)

        ' used to update styles licensed by user
        ' doesn't check all garments
        ' called with itemID and a designID
        Dim oConnection As New SqlCeConnection(gsPatternsConn)
        Dim oCMDSql As New SqlCeCommand

        Try

            ' see if record exist already
            If CheckForStyleRecord(sItemID) = False Then

                ' get instance of local database
                oCMDSql.Connection = oConnection

                oConnection.Open()

                oCMDSql.CommandText = "INSERT INTO Licenses(StyleName, " & _
                    "LicenseID, Password) " & _
                        "VALUES (@StyleName, '" & udtGlobal.LicenseID & _
                            "', @Password)"
                oCMDSql.Parameters.AddWithValue("@StyleName", If(sItemID, ""))
                oCMDSql.Parameters.AddWithValue("@Password", If(udtGlobal.LicensePW, ""))

                oCMDSql.ExecuteNonQuery()

            End If

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            oConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Lists only rows whose LicenseID equals the current one. The image index comes from the
    ''' suffix: -W 0, -M 1, -C 2, -A 3. Names with none of these are left out.
    ''' </summary>
    Friend Sub LoadLicensedPatternsListBox()

        ' loads listbox with licensed patterns for specified ID

        Dim oConnection As New SqlCeConnection(gsPatternsConn)
        Dim sQuery As String
        Dim oDataTable As New DataTable
        Dim oRow As DataRow
        Dim iRow As Integer
        Dim sWrk As String

        ' get data
        Try
            sQuery = "SELECT * FROM Licenses ORDER BY StyleName"

            Dim oAdapter As New SqlCeDataAdapter(sQuery, oConnection)
            oAdapter.Fill(oDataTable)

            ' clear existing list
            frmSettings.lstPatterns.Items.Clear()

            For Each oRow In oDataTable.Rows

                ' set record pointer
                oRow = oDataTable.Rows(iRow)

                ' check license ID
                If CInt(oRow("LicenseID")) = udtGlobal.LicenseID Then

                    ' load string, parse it and add to collection
                    sWrk = oRow("StyleName")

                    ' The first matching suffix wins, so a name containing both "-W" and "-M" gets
                    ' index 0.
                    If InstrCount(sWrk, "-W") > 0 Then
                        frmSettings.lstPatterns.Items.Add(sWrk, 0)
                    ElseIf InstrCount(sWrk, "-M") > 0 Then
                        frmSettings.lstPatterns.Items.Add(sWrk, 1)
                    ElseIf InstrCount(sWrk, "-C") > 0 Then
                        frmSettings.lstPatterns.Items.Add(sWrk, 2)
                    ElseIf InstrCount(sWrk, "-A") > 0 Then
                        frmSettings.lstPatterns.Items.Add(sWrk, 3)
                    End If

                End If

                ' increment counter
                iRow = iRow + 1

            Next
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            oDataTable.Dispose()
        End Try

    End Sub

End Module
