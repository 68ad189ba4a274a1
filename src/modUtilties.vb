' Shared helpers for the rest of the program. They cover string scanning and character checks
' built on InstrCount, unit and seam-size text for display, culture switching, a dialog wrapper,
' file and folder tests, recursive folder copies and a network check. Some routines share
' module-wide state: gsCurrCulture and gbCommaSep link the culture routines, GetSubNodes fills
' FileNodes from udtGlobal.LastOpenPath, and CustomBox hands back whatever intMsgReturn holds. A
' few routines catch exceptions, log them through GeneralError or GeneralErrorNoDialog and return
' their initial value; the rest let exceptions reach the caller.
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports System.IO

Module modUtilties

    ''' <summary>
    ''' Culture name saved by GetCurrentCulture. SetCurrentCulture(False) rebuilds the thread
    ''' culture from it, so it holds nothing until GetCurrentCulture has run.
    ''' </summary>
    Friend gsCurrCulture As String

    ''' <summary>
    ''' Path segments written by GetSubNodes, which resizes this array on every call and discards
    ''' earlier contents.
    ''' </summary>
    Friend FileNodes(20) As String
    Friend Const aSPC = 32

    ''' <summary>
    ''' Replaces each space by writing one character in place with the Mid statement, so the length
    ''' never changes and only the first character of sNewChar is used. For example, "a b c" with
    ''' "_" gives "a_b_c". If an exception is logged, an empty string is returned.
    ''' </summary>
    Friend Function ReplaceSpace(ByVal sOldText As String, sNewChar As String) As String

        Dim iInstrs As Integer, iLen As Integer, i As Integer, iStart As Integer
        Dim sOneChar As String
        Dim sMatch As String

        ReplaceSpace = ""
        sMatch = " "
        Try
            ' The count only serves to skip the scan when the text holds no space.
            iInstrs = InstrCount(sOldText, sMatch)
            If iInstrs > 0 Then
                iLen = Len(sOldText)
                For i = 1 To iLen
                    sOneChar = Mid(sOldText, i, 1)
                    If sOneChar = sMatch Then
                        ' InStr starting at i finds the space at i itself, so iStart equals i
                        ' here.
                        iStart = InStr(i, sOldText, sMatch, CompareMethod.Text)
                        Mid(sOldText, iStart, 1) = sNewChar
                    End If
                Next
            End If
            ReplaceSpace = sOldText
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Returns True after showing a one-button message for the first illegal character found,
    ''' testing the apostrophe, then ?, then #. Only one message appears even when several are
    ''' present. Returns False when none is found or when an exception is logged.
    ''' </summary>
    Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean

        Dim sMatch As String
        Dim iInstrs As Integer

        CheckIllegalChars = False
        Try
            sMatch = "'"
            iInstrs = InstrCount(sPathText, sMatch)
            If iInstrs > 0 Then
                Dim sMsg As String = "The folder name contains an apostrophe which is an illegal character.  " & _
                                        "Please remove all apostrophes in the folder name before proceeding."
                Dim Msg As Integer = CustomBox(sMsg, 1)
                CheckIllegalChars = True
                Exit Function
            End If

            sMatch = "?"
            iInstrs = InstrCount(sPathText, sMatch)
            If iInstrs > 0 Then
                Dim sMsg As String = "The folder name contains ? character which is an illegal character.  " & _
                                    "Please remove the ? in the folder name before proceeding."
                Dim Msg As Integer = CustomBox(sMsg, 1)
                CheckIllegalChars = True
                Exit Function
            End If

            sMatch = "#"
            iInstrs = InstrCount(sPathText, sMatch)
            If iInstrs > 0 Then
                Dim sMsg As String = "The folder name contains # character which is an illegal character.  " & _
                                    "Please remove the # in the folder name before proceeding."
                Dim Msg As Integer = CustomBox(sMsg, 1)
                CheckIllegalChars = True
                Exit Function
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Builds display text that pairs a centimetre value with its inch text, putting the metric
    ''' part first only when udtGlobal.sUnits is "Metric". Values under 1 cm are shown as whole
    ''' millimetres: "0.64" becomes 6.4, which rounds to 6, giving "6 mm (0.25 in)" in metric mode.
    ''' sTextIN passes through untouched. Returns an empty string if parsing fails.
    ''' </summary>
    Friend Function SetUnitTextPositions(ByVal sTextIN As String, sTextCM As String) As String

        SetUnitTextPositions = ""
        If gbCommaSep And Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            'regional settings = comma and this screwing
            'with the conversion to doubles, so replace dots with commas.
            sTextCM = Replace(sTextCM, ".", ",")
        End If
        Try
            Dim dTextCM As Double = CDbl(sTextCM)
            Dim sUnits As String = "cm"
            ' If sTextCM is less than 1cm, convert to mm for whole number.
            If dTextCM < 1 Then
                ' CInt rounds halves to the even neighbour, so 0.25 cm becomes 2 mm, not 3.
                dTextCM = CInt(dTextCM * 10)
                sUnits = "mm"
            End If
            sTextCM = dTextCM.ToString
            'Check units.
            Select Case udtGlobal.sUnits
                Case "Metric"
                    SetUnitTextPositions = sTextCM & " " & sUnits & " (" & sTextIN & " in)"
                Case Else
                    SetUnitTextPositions = sTextIN & " in (" & sTextCM & " " & sUnits & ")"
            End Select
        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Function

    Friend Function RemoveSpaces(ByVal sString As String) As String
        ' Remove any spaces from the string.
        If IsNothing(sString) Or sString = ("") Then
            RemoveSpaces = ""
        Else
            RemoveSpaces = sString.Replace(" ", "")
        End If
    End Function

    ''' <summary>
    ''' Returns the seam allowance as centimetre text. With iUnits 0 the stored value is already
    ''' metric and is returned as is. Otherwise it is read as inches and looked up in a fixed table
    ''' of eighths, so 0.375 returns "1". The match is exact, and any unlisted value, such as 1.5,
    ''' falls back to "1.6".
    ''' </summary>
    Friend Function GetSeamsByUnits() As String
        
        Select Case udtGlobal.iUnits
            Case 0  'Metric
                Return udtSetting.SeamAll.ToString
            Case Else   'convert to metric
                Dim dConvert As Double
                dConvert = udtSetting.SeamAll
                
                Select Case dConvert
                    Case 0            '0.0
                        Return "0"
                    Case 0.125     '0.3cm (1/8")
                        Return "0.3"
                    Case 0.25      '0.6cm (1/4")
                        Return "0.6"
                    Case 0.375     '1cm (3/8")
                        Return "1"
                    Case 0.5          '1.3cm (1/2")
                        Return "1.3"
                    Case 0.625      '1.6cm (5/8")
                        Return "1.6"
                    Case 0.75         '2.0cm (3/4")
                        Return "2"
                    Case 0.875      '2.5cm (7/8")
                        Return "2.5"
                    Case 1              '3.0cm (1")
                        Return "3"
                    Case Else         '1.6cm (5/8")
                        Return "1.6"
                End Select
        End Select

    End Function

    Friend Function FileExists(ByVal FileFullPath As String) As Boolean
        Dim sFilePath As New FileInfo(FileFullPath)
        Return sFilePath.Exists
    End Function

    Friend Function FolderExists(ByVal FolderPath As String) As Boolean
        Dim sFolderPath As New DirectoryInfo(FolderPath)
        Return sFolderPath.Exists
    End Function

    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean
        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])?@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function

    ''' <summary>
    ''' Must run while the machine's own culture is still active, before any switch to en-US,
    ''' because the name saved here is what SetCurrentCulture(False) restores. This routine only
    ''' ever sets gbCommaSep to True.
    ''' </summary>
    Friend Sub GetCurrentCulture()
        'Used to check which language culture info we are running.
        Select Case Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
            Case ",": gbCommaSep = True
        End Select
        'Set the module variable.
        gsCurrCulture = Globalization.CultureInfo.CurrentCulture.Name
    End Sub

    ''' <summary>
    ''' Switches the calling thread's formatting and UI culture either to en-US or back to the name
    ''' in gsCurrCulture. The False branch needs GetCurrentCulture to have run first.
    ''' </summary>
    Friend Sub SetCurrentCulture(ByVal bSetUS As Boolean)
        If bSetUS Then
            Dim ciSet As Globalization.CultureInfo = New Globalization.CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture = ciSet
            System.Threading.Thread.CurrentThread.CurrentUICulture = ciSet
        Else
            Dim ciSet As Globalization.CultureInfo = New Globalization.CultureInfo(gsCurrCulture)
            System.Threading.Thread.CurrentThread.CurrentCulture = ciSet
            System.Threading.Thread.CurrentThread.CurrentUICulture = ciSet
        End If
    End Sub

    ''' <summary>
    ''' GetProcessesByName matches names without the .exe extension. Returns True when at least one
    ''' such process exists.
    ''' </summary>
    Public Function CheckIfRunning(ByVal sProcess As String) As Boolean
        Dim Processlist As Process() = Process.GetProcessesByName(sProcess)
        If Processlist.Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Oddness comes from the last character of the number's decimal text, so a minus sign is
    ''' ignored: 7 becomes 8, -3 becomes -2 and 4 stays 4. The result comes back through iConvert.
    ''' </summary>
    Friend Sub ConvertToEven(ByVal iInput As Integer, ByRef iConvert As Integer)
        'This sub will convert the an integer to an even number.
        Select Case CShort(Microsoft.VisualBasic.Right(iInput, 1))
            Case 1, 3, 5, 7, 9
                iConvert = iInput + 1
            Case Else
                iConvert = iInput
        End Select
    End Sub

    ''' <summary>
    ''' Splits the first two comma-terminated fields of sNodeText: "Top,Leaf,Rest" gives sParentNode
    ''' "Top" and sSelectedNode "Leaf". A field with no comma after it is not read and its argument
    ''' keeps its previous value, so "Top,Leaf" sets only sParentNode.
    ''' </summary>
    Friend Sub GetTreeNodes(ByVal sNodeText As String, ByRef sParentNode As String, ByRef sSelectedNode As String)

        Dim iStartPos As Integer
        Dim iEndPos As Integer
        Dim iLoop As Integer
        Dim iStringLen As Integer

        For iLoop = 0 To 1
            If iStartPos = 0 Then iStartPos = 1 Else iStartPos = iEndPos + 1
            iEndPos = InStr(iStartPos, sNodeText, ",", 0)   '0 is binary search type.
            If iEndPos > 0 Then
                Select Case iLoop
                    Case 0
                        iStringLen = iEndPos - iStartPos
                        sParentNode = Mid(sNodeText, iStartPos, iStringLen)
                    Case 1
                        iStringLen = iEndPos - iStartPos
                        sSelectedNode = Mid(sNodeText, iStartPos, iStringLen)
                End Select
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets gbCommaSep like GetCurrentCulture does but saves no culture name. The thread switches
    ''' to en-US only when gbUseUSCulture is also set.
    ''' </summary>
    Friend Sub GetNumberDecimalSeparator()
        'Used to check which language culture info we are running.
        Select Case Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
            Case ",": gbCommaSep = True
        End Select
        'If we are running with a comma separator, which is set by 
        'the regional settings, then default to the english culture to 
        'avoid invalid values being passed to the database.
        If gbCommaSep And gbUseUSCulture Then
            'Below is so the culture is used for converting to other types in ADOX
            Dim ciSet As Globalization.CultureInfo = New Globalization.CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture = ciSet
            System.Threading.Thread.CurrentThread.CurrentUICulture = ciSet
        End If
    End Sub

    ''' <summary>
    ''' Shows frmDialog with the message and a button set chosen by bStyle: 1 for a single button, 2
    ''' for yes/no, 3 for yes/no/cancel. Any other style leaves the buttons as the last call set
    ''' them. The result is read from the shared intMsgReturn.
    ''' </summary>
    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer

        Select Case bStyle
            Case 1  '1 Button
                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False
                frmDialog.btn3.Visible = False
            Case 2  'Yes / No only
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = False
            Case 3  'Yes / No Cancel
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True
        End Select
        
        frmDialog.lblInfo.Text = sInfo
        ' ShowDialog cannot be called on a form that is already visible, so the dialog is hidden
        ' first.
        If frmDialog.Visible Then frmDialog.Visible = False
        ' When frmMain is hidden the dialog is shown modelessly and the call returns at once, so
        ' the value returned is whatever intMsgReturn holds before the user answers.
        If Not frmMain.Visible Then
            frmDialog.Show()
        Else
            frmDialog.ShowDialog()
        End If
        
        CustomBox = intMsgReturn
    End Function

    ''' <summary>
    ''' Uses the same last-digit test as ConvertToEven: 10 and -4 are even, 7 and -3 are odd. iInput
    ''' is passed ByRef but is not changed.
    ''' </summary>
    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean
        'This function will check if a number is even or odd.
        Select Case CInt(Microsoft.VisualBasic.Right(iInput, 1))
            Case 1, 3, 5, 7, 9
                IsEvenNum = False
            Case Else
                IsEvenNum = True
        End Select
    End Function

    ''' <summary>
    ''' Tries to open the file for read and write with an exclusive lock, and treats an IOException
    ''' from that open as the file being in use. A missing file gives False, and any other exception
    ''' type reaches the caller.
    ''' </summary>
    Friend Function FileInUse(ByVal sFile As String) As Boolean
        'This routine checks to see if the file is locked by another user.
        'Will return True if the file is in use and False if it is not
        FileInUse = False
        If File.Exists(sFile) Then
            Dim ff As Short = FreeFile()
            Try
                FileOpen(ff, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
            Catch ex As IOException
                FileInUse = True
                Exit Function
            Finally
                ' The Finally also runs on the Exit Function path, so the file number is released
                ' whether or not the open succeeded.
                FileClose(ff)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Only files directly in the folder are counted, so a folder holding nothing but subfolders
    ''' counts as empty. A missing folder returns False.
    ''' </summary>
    Friend Function IsFolderEmpty(ByVal strPath As String) As Boolean

        Dim sFullPath As String = strPath
        Dim aryPaths As String()
        Dim lenPaths As Integer
        IsFolderEmpty = False
        If IO.Directory.Exists(sFullPath) Then
            aryPaths = IO.Directory.GetFiles(sFullPath)
            lenPaths = aryPaths.Length
            If lenPaths = 0 Then
                IsFolderEmpty = True
            Else

            End If
        Else
            'Directory doesn't exist
            IsFolderEmpty = False
        End If
    End Function

    ''' <summary>
    ''' Splits udtGlobal.LastOpenPath into folder names stored in FileNodes and returns their count.
    ''' The path is changed in place to end with a backslash so every segment is followed by one.
    ''' For example, C:\Data\Work becomes C:\Data\Work\, the count is 3, and FileNodes holds "C:",
    ''' "Data" and "Work" with its last slot left unset.
    ''' </summary>
    Friend Function GetSubNodes() As Integer

        Dim iStartPos As Integer
        Dim iEndPos As Integer
        Dim iLoop As Integer
        Dim sSubString As String
        Dim iSubCount As Integer
        Dim sTest As String
        'If the last digit is not a slash \ then add one.
        If Not udtGlobal.LastOpenPath.ToLower.EndsWith("\") Then udtGlobal.LastOpenPath &= "\"

        iSubCount = InstrCount(udtGlobal.LastOpenPath, "\")

        sSubString = udtGlobal.LastOpenPath
        sTest = ""
        ' ReDim without Preserve clears the array and gives it iSubCount + 1 slots, one more than
        ' the loop fills.
        ReDim FileNodes(iSubCount)

        For iLoop = 0 To iSubCount - 1
            If iStartPos = 0 Then iStartPos = 1 Else iStartPos = iEndPos + 1
            iEndPos = InStr(iStartPos, sSubString, "\", 0) ' 0 is binary search type.
            If iEndPos > 0 Then sTest = Mid(sSubString, iStartPos, (iEndPos - iStartPos))
            FileNodes(iLoop) = sTest
        Next

        Return iSubCount

    End Function

    ''' <summary>
    ''' Each match is replaced by the search text minus its first character, so the length drops by
    ''' exactly one per occurrence; this works for single characters and longer strings alike.
    ''' Searching "a\b\" for a backslash gives 4 - 2 = 2. The comparison is case-sensitive, and an
    ''' empty source returns 0.
    ''' </summary>
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
        'Function to count characters in a string.
        'Uses InStr-style replacement to return the number
        'of instances of the character being searched for. 
        InstrCount = 0
        If source <> "" Then
            InstrCount = Len(source) - Len(Replace(source, Search, Mid$(Search, 2)))
        End If

    End Function

    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String
        Return Path.GetFileNameWithoutExtension(FileSpec)
    End Function

    Friend Function GetFileExtension(ByVal FileSpec As String) As String
        Return Path.GetExtension(FileSpec)
    End Function

    ''' <summary>
    ''' Compares only the trailing letters, case-insensitively, and does not require a dot before
    ''' them, so "photo.PNG" passes.
    ''' </summary>
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
        'Only BMP, JPG, JPEG, PNG and LAS files are allowed.
        If FileName.ToLower.EndsWith("bmp") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("jpg") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("jpeg") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("png") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("las") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Rounds to the nearest multiple of 0.25 by first rounding to a whole number, then comparing
    ''' distances to the quarter and half steps between that whole number and Number. For 2.6, first
    ''' is 3, third is 2.75 and second is 2.5; 2.6 lies nearer 2.5, so 2.5 is returned. For 2.9, 3
    ''' is returned.
    ''' </summary>
    Friend Function RoundQtr(ByVal Number As Double) As Double
        'Routine accepts a decimal number with fraction and
        'rounds to the nearest quarter.
        RoundQtr = 1
        ' Math.Round sends halves to the even neighbour, so 2.5 gives 2. The branch below then
        ' handles it, where second equals 2.5 and is returned.
        Dim first As Double = Math.Round(Number)
        If first > Number Then
            Dim second As Double = first - 0.5
            Dim third As Double = first - 0.25
            If Number < third Then
                If Math.Abs(third - Number) <= Math.Abs(second - Number) Then
                    RoundQtr = third
                Else
                    RoundQtr = second
                End If
            End If
            If Number > third Then
                If Math.Abs(first - Number) <= Math.Abs(Number - third) Then
                    RoundQtr = first
                Else
                    RoundQtr = third
                End If
            End If
            If Number = third Then
                RoundQtr = third
            End If
        ElseIf first < Number Then
            Dim second As Double = first + 0.5
            Dim third As Double = first + 0.25
            If Number > third Then
                If Math.Abs(second - Number) <= Math.Abs(Number - third) Then
                    RoundQtr = second
                Else
                    RoundQtr = third
                End If
            End If
            If Number < third Then
                If Math.Abs(third - Number) <= Math.Abs(Number - first) Then
                    RoundQtr = third
                Else
                    RoundQtr = first
                End If
            End If
            If Number = third Then
                RoundQtr = third
            End If
        ElseIf first = Number Then
            RoundQtr = Math.Round(Number)
        End If
    End Function

    ''' <summary>
    ''' Copies every file and subfolder of FolderFrom into FolderTo, depth first; FolderTo must
    ''' already exist. Files are copied without overwrite, so an existing target file throws.
    ''' Nothing is caught here, so a failure stops the copy part way and reaches the caller.
    ''' </summary>
    Friend Sub CopyFiles(ByVal FolderFrom As System.IO.DirectoryInfo, ByVal FolderTo As System.IO.DirectoryInfo)
        Dim aryFiles() As String = System.IO.Directory.GetFiles(FolderFrom.FullName)
        Dim strFolders() As String = System.IO.Directory.GetDirectories(FolderFrom.FullName)
        Dim I As Integer, strFolderName As String
        'Copy all the files located directly in this folder.
        For I = aryFiles.GetLowerBound(0) To aryFiles.GetUpperBound(0)
            System.IO.File.Copy(aryFiles(I), FolderTo.FullName & "\" & New System.IO.FileInfo(aryFiles(I)).Name)
        Next
        'Copy the subfolders.
        For I = strFolders.GetLowerBound(0) To strFolders.GetUpperBound(0)
            'Copy the Folder name from the Directory Infor returned by the folder.
            strFolderName = New System.IO.DirectoryInfo(strFolders(I)).Name
            Dim tempDir As System.IO.DirectoryInfo
            tempDir = New System.IO.DirectoryInfo(FolderTo.FullName & "\" & strFolderName)
            ' Create does nothing when the folder already exists, so copying into an existing tree
            ' fails only on clashing files.
            tempDir.Create()
            CopyFiles(New System.IO.DirectoryInfo(FolderFrom.FullName & "\" & strFolderName), tempDir)
        Next
    End Sub

    ''' <summary>
    ''' Returns True if a ping to a fixed public host succeeds, or failing that, if the machine
    ''' reports any available network. If the ping throws, the fallback is skipped, the error is
    ''' logged without a dialog, and False is returned.
    ''' </summary>
    Friend Function IsConnectionAvailable() As Boolean
        IsConnectionAvailable = False
        Try
            'Can we connect to the net?
            If My.Computer.Network.Ping("www.google.com") Then
                IsConnectionAvailable = True
            ElseIf My.Computer.Network.IsAvailable Then
                IsConnectionAvailable = True
            Else
                IsConnectionAvailable = False
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Does the same recursive copy as CopyFiles, but overwrites existing files and logs exceptions
    ''' without a dialog. Each level has its own Try, so a failure inside a subfolder ends only that
    ''' subfolder's copy, and the caller's loop moves on to the next one.
    ''' </summary>
    Friend Sub CopyFilesAndFolders(ByVal FolderFrom As System.IO.DirectoryInfo, ByVal FolderTo As System.IO.DirectoryInfo)
        Dim aryFiles() As String
        Dim strFolders() As String
        Dim I As Integer
        Dim strFolderName As String

        Try
            aryFiles = System.IO.Directory.GetFiles(FolderFrom.FullName)
            strFolders = System.IO.Directory.GetDirectories(FolderFrom.FullName)
            'Copy all the files located directly in this folder.
            For I = aryFiles.GetLowerBound(0) To aryFiles.GetUpperBound(0)
                System.IO.File.Copy(aryFiles(I), FolderTo.FullName & "\" & New System.IO.FileInfo(aryFiles(I)).Name, True)
            Next
            'Copy the subfolders.
            For I = strFolders.GetLowerBound(0) To strFolders.GetUpperBound(0)
                'Copy the Folder name from the Directory Infor returned by the folder.
                strFolderName = New System.IO.DirectoryInfo(strFolders(I)).Name
                Dim tempDir As System.IO.DirectoryInfo
                tempDir = New System.IO.DirectoryInfo(FolderTo.FullName & "\" & strFolderName)
                tempDir.Create()
                CopyFilesAndFolders(New System.IO.DirectoryInfo(FolderFrom.FullName & "\" & strFolderName), tempDir)
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

End Module
