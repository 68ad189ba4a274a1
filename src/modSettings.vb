''' <summary>
''' Saves and restores the program's settings using the row with ID 1 in a Settings table of a SQL
''' Server Compact database. Values move between that row and the shared structures udtGlobal,
''' udtText, udtPrint and udtMeas. LoadSettings fills those structures, then works out unit factors
''' and labels, default and image paths and the screen size, and replaces bad saved window sizes and
''' positions with defaults. UpdateSettings first reads frmMain's current state and size, writes
''' every field back, and then copies eCharts.sdf into the Databases folder. AutoBackupFiles uses
''' the BackUpPath that LoadSettings builds, so it needs LoadSettings to run first, and it copies
''' the Databases, Patterns and Summaries folders only in retail mode.
''' </summary>
Module modSettings

    ''' <summary>
    ''' Any failure in the read goes to GeneralError, and the method still carries on to the
    ''' defaults and derived values below. The unit, path and window values are therefore always
    ''' set, even when the database cannot be read.
    ''' </summary>
    Friend Sub LoadSettings()

        Dim cnDB As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim dt As New DataTable

        Try
            'lets get settings
            sSQL = "SELECT * FROM Settings WHERE ID = 1"
            ' cnDB is never opened here because Fill opens the closed connection itself and closes
            ' it again when it is done.
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSQL, cnDB)
            da.Fill(dt)

            ' If there is no row with ID 1, every field keeps the value it already had. Only the
            ' defaults and derived values further down are applied.
            If dt.Rows.Count <> 0 Then

                Dim dr As DataRow = dt.Rows(0)

                ' Each column is copied only when it is not DBNull, so a null column leaves its
                ' field unchanged. The Object value is converted to the field's type on
                ' assignment. If a conversion fails, control jumps to the Catch and the remaining
                ' columns are skipped.
                If Not DBNull.Value.Equals(dr("Name")) Then udtGlobal.Name = dr("Name")
                If Not DBNull.Value.Equals(dr("Email")) Then udtGlobal.Email = dr("Email")
                If Not DBNull.Value.Equals(dr("Telephone")) Then udtGlobal.Telephone = dr("Telephone")

                If Not DBNull.Value.Equals(dr("WindowState")) Then udtGlobal.WindowState = dr("WindowState")
                If Not DBNull.Value.Equals(dr("ShowSloper")) Then udtGlobal.ShowSloper = dr("ShowSloper")
                If Not DBNull.Value.Equals(dr("Units")) Then udtGlobal.iUnits = dr("Units")

                If Not DBNull.Value.Equals(dr("ChartName")) Then udtMeas.ChartName = dr("ChartName")
                If Not DBNull.Value.Equals(dr("BodyType")) Then udtGlobal.BodyType = dr("BodyType")
                If Not DBNull.Value.Equals(dr("LicenseID")) Then udtGlobal.LicenseID = dr("LicenseID")
                If Not DBNull.Value.Equals(dr("Password")) Then udtGlobal.LicensePW = dr("Password")
                If Not DBNull.Value.Equals(dr("SessionCode")) Then udtGlobal.SessionCode = dr("SessionCode")
                If Not DBNull.Value.Equals(dr("sComputerID")) Then udtGlobal.sComputerID = dr("sComputerID")
                If Not DBNull.Value.Equals(dr("ComputerID")) Then udtGlobal.ComputerID = dr("ComputerID")
                If Not DBNull.Value.Equals(dr("AutoUpdate")) Then udtGlobal.AutoUpdate = dr("AutoUpdate")
                If Not DBNull.Value.Equals(dr("ExpandAll")) Then udtGlobal.OpenExpand = dr("ExpandAll")
                If Not DBNull.Value.Equals(dr("LicensedFree")) Then udtGlobal.LicensedFree = dr("LicensedFree")

                If Not DBNull.Value.Equals(dr("FontName")) Then udtText.FontName = dr("FontName")
                If Not DBNull.Value.Equals(dr("TextHeight")) Then udtText.TextHeight = dr("TextHeight")
                If Not DBNull.Value.Equals(dr("PrintText")) Then udtText.PrintText = dr("PrintText")

                If Not DBNull.Value.Equals(dr("AllToBlack")) Then udtPrint.AllToBlack = dr("AllToBlack")
                If Not DBNull.Value.Equals(dr("PrintMarks")) Then udtPrint.PrintMarks = dr("PrintMarks")
                If Not DBNull.Value.Equals(dr("PrintMarkStyle")) Then udtPrint.PrintMarkStyle = dr("PrintMarkStyle")
                If Not DBNull.Value.Equals(dr("LineWidth")) Then udtPrint.LineWidth = dr("LineWidth")

                ' Position and size are read one coordinate at a time. A row with only some of
                ' these columns null keeps the earlier values for just those parts, and the
                ' minimum checks further down still apply to them.
                If Not DBNull.Value.Equals(dr("formMainX")) Then udtGlobal.formMainPt.X = CInt(dr("formMainX"))
                If Not DBNull.Value.Equals(dr("formMainY")) Then udtGlobal.formMainPt.Y = CInt(dr("formMainY"))
                If Not DBNull.Value.Equals(dr("formMainWidth")) Then udtGlobal.formMainSize.Width = CInt(dr("formMainWidth"))
                If Not DBNull.Value.Equals(dr("formMainHeight")) Then udtGlobal.formMainSize.Height = CInt(dr("formMainHeight"))

                If Not DBNull.Value.Equals(dr("formHelpX")) Then udtGlobal.formHelpPt.X = CInt(dr("formHelpX"))
                If Not DBNull.Value.Equals(dr("formHelpY")) Then udtGlobal.formHelpPt.Y = CInt(dr("formHelpY"))
                If Not DBNull.Value.Equals(dr("formHelpWidth")) Then udtGlobal.formHelpSize.Width = CInt(dr("formHelpWidth"))
                If Not DBNull.Value.Equals(dr("formHelpHeight")) Then udtGlobal.formHelpSize.Height = CInt(dr("formHelpHeight"))

            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            dt.Dispose()
        End Try

        ' This call comes after the Try block, so it sees BodyType whether or not the read
        ' succeeded.
        SetBodyTypeName()

        'the line below was changed by only opening the linear measurement chart if there is a chart name saved
        'otherwise it should open the appropriate chart for the unit of issue - 5/13/2015
        If udtMeas.ChartName <> "" Then LoadMeasurementChart()

        'set defaults
        If udtGlobal.LastOpenPath = "" Then udtGlobal.LastOpenPath = gsSystemPath & "\Patterns"
        ' These paths are not read from the Settings row in this method. They get the Patterns
        ' folder under the system path only while they are still empty.
        If udtGlobal.LastSavePath = "" Then udtGlobal.LastSavePath = gsSystemPath & "\Patterns"


        ' Only iUnits = 1 selects centimeters. Any other value selects inches, including the 0
        ' left when Units was null or no row was found. dUnits is 2.54 for centimeters, the number
        ' of centimeters in an inch, and 1 for inches.
        If udtGlobal.iUnits = 1 Then
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "Centimeters"
            udtGlobal.sUnitsAbr = "cm"
            udtGlobal.sYdUnits = "Meters"
        Else
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "Inches"
            udtGlobal.sUnitsAbr = "in"
            udtGlobal.sYdUnits = "Yards"
        End If

        ' BackUpPath is rebuilt from the user's Documents folder on every load rather than stored
        ' in the database. AutoBackupFiles reads it from here.
        udtGlobal.BackUpPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BrivoMexSoftware\zalvaNia"

        'set image paths
        udtImagePath.Settings = gsSystemPath & "\Drawings\Settings\"
        ' Each image folder path ends in a backslash, so a file name can be added straight on the
        ' end.
        udtImagePath.GuideSheets = gsSystemPath & "\Drawings\GS\"
        udtImagePath.Summary = gsSystemPath & "\Summaries\Images\"
        udtImagePath.Temp = gsSystemPath & "\Contents\Images\"
        udtImagePath.ChartPhotos = gsSystemPath & "\Charts\Photos\"
        udtImagePath.Layouts = gsSystemPath & "\Layouts\Images\"

        'screen resolution
        GetScreenResolution()

        'validate windows sizes so in case loaded change to default
        If udtGlobal.formMainPt.X < 0 Then udtGlobal.formMainPt.X = 200
        ' A negative X or Y, for example -8, becomes 200.
        If udtGlobal.formMainPt.Y < 0 Then udtGlobal.formMainPt.Y = 200
        ' Width resets when it is below 200, but height uses <=, so a height of exactly 200 also
        ' resets. For example, a saved size of 150 by 200 becomes 1300 by 900.
        If udtGlobal.formMainSize.Width < 200 Then udtGlobal.formMainSize.Width = 1300
        If udtGlobal.formMainSize.Height <= 200 Then udtGlobal.formMainSize.Height = 900

        If udtGlobal.formHelpPt.X < 0 Then udtGlobal.formHelpPt.X = 200
        If udtGlobal.formHelpPt.Y < 0 Then udtGlobal.formHelpPt.Y = 200
        ' The help window gets its own defaults of 1000 by 800, with a strict below-200 test on
        ' both width and height.
        If udtGlobal.formHelpSize.Width < 200 Then udtGlobal.formHelpSize.Width = 1000
        If udtGlobal.formHelpSize.Height < 200 Then udtGlobal.formHelpSize.Height = 800

        'set forms info
        udtGlobal.formMainSize = New Size(udtGlobal.formMainSize.Width, udtGlobal.formMainSize.Height)
        udtGlobal.formMainPt = New Drawing.Point(udtGlobal.formMainPt.X, udtGlobal.formMainPt.Y)

    End Sub

    ''' <summary>
    ''' Copies frmMain's current state into udtGlobal first, so that the UPDATE stores the window as
    ''' it is at this moment.
    ''' </summary>
    Friend Sub UpdateSettings()

        Dim cnDB As New SqlServerCe.SqlCeConnection(gsChartsData)
        Dim cmDB As New SqlServerCe.SqlCeCommand
        Dim sSQL As String

        ' WindowState is stored as the integer value of FormWindowState, for example 2 for
        ' Maximized. LoadSettings reads it back as that number.
        udtGlobal.WindowState = CType(frmMain.WindowState, Integer)
        udtGlobal.formMainSize.Width = frmMain.Width
        udtGlobal.formMainSize.Height = frmMain.Height
        udtGlobal.formMainPt.X = frmMain.Location.X
        udtGlobal.formMainPt.Y = frmMain.Location.Y

        Try
            cmDB.Connection = cnDB
            cnDB.Open()

            'save user information
            sSQL = "UPDATE Settings SET Name = @Name, Email = @Email" &
                                                ", Telephone = @Telephone, Units = " & udtGlobal.iUnits &
                                                ", BodyType = " & udtGlobal.BodyType & ", WindowState = " & udtGlobal.WindowState &
                                                ", ShowSloper = '" & udtGlobal.ShowSloper &
                                                "', AutoUpdate = '" & udtGlobal.AutoUpdate &
                                                "', LicensedFree = '" & udtGlobal.LicensedFree &
                                                "', ChartName = @ChartName, LastUpdate = @LastUpdate" &
                                                ", LicenseID = " & udtGlobal.LicenseID & ", Password = @Password, ComputerID = " & udtGlobal.ComputerID &
                                                ", SessionCode = @SessionCode, sComputerID = @sComputerID" &
                                                ", FontName = @FontName, AllToBlack = '" & udtPrint.AllToBlack & "', LineWidth = " & udtPrint.LineWidth &
                                                ", PrintMarks = '" & udtPrint.PrintMarks & "', PrintMarkStyle = " & CInt(udtPrint.PrintMarkStyle) &
                                                ", TextHeight = " & udtText.TextHeight.ToString(Globalization.CultureInfo.InvariantCulture) & ", PrintText = '" & udtText.PrintText &
                                                "', formMainX = " & udtGlobal.formMainPt.X & ", formMainY = " & udtGlobal.formMainPt.Y &
                                                ", formMainWidth = " & udtGlobal.formMainSize.Width & ", formMainHeight = " & udtGlobal.formMainSize.Height &
                                                ", formHelpX = " & udtGlobal.formHelpPt.X & ", formHelpY = " & udtGlobal.formHelpPt.Y &
                                               ", formHelpWidth = " & udtGlobal.formHelpSize.Width & ", formHelpHeight = " & udtGlobal.formHelpSize.Height &
                                                " WHERE ID = 1"
            ' Text fields are sent as parameters, while numeric and Boolean fields are joined into
            ' the SQL text. Booleans are wrapped in quotes, so they are written as the text True
            ' or False. TextHeight is formatted with the invariant culture so the statement always
            ' has a decimal point, never a comma.
            cmDB.CommandText = sSQL
            ' If(x, "") turns a Nothing field into an empty string, so each parameter always has a
            ' value.
            cmDB.Parameters.AddWithValue("@Name", If(udtGlobal.Name, ""))
            cmDB.Parameters.AddWithValue("@Email", If(udtGlobal.Email, ""))
            cmDB.Parameters.AddWithValue("@Telephone", If(udtGlobal.Telephone, ""))
            cmDB.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            cmDB.Parameters.AddWithValue("@LastUpdate", If(udtGlobal.LastUpdate, ""))
            cmDB.Parameters.AddWithValue("@Password", If(udtGlobal.LicensePW, ""))
            cmDB.Parameters.AddWithValue("@SessionCode", If(udtGlobal.SessionCode, ""))
            cmDB.Parameters.AddWithValue("@sComputerID", If(udtGlobal.sComputerID, ""))
            cmDB.Parameters.AddWithValue("@FontName", If(udtText.FontName, ""))
            ' If there is no row with ID 1, the UPDATE changes zero rows and raises no error, so
            ' nothing is saved.
            cmDB.ExecuteNonQuery()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' The connection is closed even after a failure, and the file copy below runs either
            ' way.
            cnDB.Close()
        End Try

        'copy this so the measuremetn chart can be updated without having to reopen it to get to the fit (sloper - 6/2/2011)
        Dim sSourcePath As String = gsSystemPath & "\eCharts.sdf"
        ' The copy overwrites any existing file in the Databases folder and is skipped without
        ' notice when the source is missing. Because Databases is one of the folders
        ' AutoBackupFiles copies, this copy is what makes the chart data part of the backup.
        Dim sDestPath As String = gsSystemPath & "\Databases\eCharts.sdf"

        'save backup of eChart data
        If IO.File.Exists(sSourcePath) Then My.Computer.FileSystem.CopyFile(sSourcePath, sDestPath, True)

    End Sub
    ''' <summary>
    ''' Records the full bounds of the primary screen only, taskbar area included.
    ''' </summary>
    Friend Sub GetScreenResolution()

        udtDisplay.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

    End Sub

    ''' <summary>
    ''' Does nothing outside retail mode, or when the backup root folder does not already exist,
    ''' because that root is never created here. Errors are logged through GeneralErrorNoDialog, so
    ''' the user sees no message.
    ''' </summary>
    Friend Sub AutoBackupFiles()

        'only for a retail application
        If gbRetailMode = False Then Exit Sub

        Try

            Dim sBackupPath As String = udtGlobal.BackUpPath

            'make sure the back up directory exists
            If IO.Directory.Exists(sBackupPath) = False Then Exit Sub
            ' The wait cursor is set only after both early exits, so leaving early never changes
            ' the cursor.
            frmMain.Cursor = Cursors.WaitCursor

            'create path for databases
            Dim sDataPath As String = gsSystemPath & "\Databases\"
            Dim sTempPath As String
            Dim dInfo As IO.DirectoryInfo

            'reset folder path
            sTempPath = sBackupPath & "\" & New IO.DirectoryInfo(sDataPath).Name
            ' The backup subfolder takes its name from the source folder, for example Databases,
            ' so the backup mirrors the source layout. CreateDirectory also succeeds when the
            ' folder already exists, so repeated backups reuse the same folders. The target folder
            ' is created even when the source is missing, which leaves it empty.
            dInfo = IO.Directory.CreateDirectory(sTempPath)
            If IO.Directory.Exists(sDataPath) Then CopyFilesAndFolders(New IO.DirectoryInfo(sDataPath), dInfo)

            ' The same steps repeat for Patterns and then Summaries. Each folder is handled on its
            ' own, but an exception in any of them skips the folders after it.
            sDataPath = gsSystemPath & "\Patterns\"
            sTempPath = sBackupPath & "\" & New IO.DirectoryInfo(sDataPath).Name
            dInfo = IO.Directory.CreateDirectory(sTempPath)
            If IO.Directory.Exists(sDataPath) Then CopyFilesAndFolders(New IO.DirectoryInfo(sDataPath), dInfo)

            sDataPath = gsSystemPath & "\Summaries\"
            sTempPath = sBackupPath & "\" & New IO.DirectoryInfo(sDataPath).Name
            dInfo = IO.Directory.CreateDirectory(sTempPath)
            If IO.Directory.Exists(sDataPath) Then CopyFilesAndFolders(New IO.DirectoryInfo(sDataPath), dInfo)

            ' This is only reached on success. The handler below resets it after an exception.
            frmMain.Cursor = Cursors.Default

        Catch ex As Exception

            ' The cursor is restored before the error is logged, so a failed backup does not leave
            ' the wait cursor showing.
            frmMain.Cursor = Cursors.Default

            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

End Module
