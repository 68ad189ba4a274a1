''' <summary>
''' Decides whether a newer release exists. It downloads version text from the address returned by
''' modLicenseNET.GetUpdateLink, saves it as version.txt under gsSystemPath, and compares its first
''' four digits with those of the running product version. It returns True only when the downloaded
''' number is larger. Any failure gives False, and a name-resolution failure is reported to the user
''' as a missing connection.
''' </summary>
Module modVersion

    Private sMsg As String

    Friend Function CheckForUpdate() As Boolean
        Dim sVersionLink As String = modLicenseNET.GetUpdateLink
        Dim iDiff As Integer
        Dim iAvail As Integer
        Dim sSaveLoc As String = gsSystemPath & "/version.txt"
        Dim iLen As Integer
        Dim iStart As Integer

        CheckForUpdate = False
        Try
            Dim rq As System.Net.HttpWebRequest = System.Net.WebRequest.Create(sVersionLink.ToString)
            Using resp As System.Net.HttpWebResponse = rq.GetResponse
                Using s As System.IO.Stream = resp.GetResponseStream
                    ' The loop fills the buffer until the stream ends or all 100,001 bytes are
                    ' used. iStart ends up as the byte count written to the file.
                    Dim buf(100000) As Byte
                    iLen = buf.Length
                    Do While iLen > 0
                        Dim n As Integer = s.Read(buf, iStart, iLen)
                        If n = 0 Then Exit Do
                        iStart += n
                        iLen -= n
                    Loop
                    ' Create truncates an existing file.
                    Using fs As New System.IO.FileStream(sSaveLoc, IO.FileMode.Create, IO.FileAccess.Write)
                        fs.Write(buf, 0, iStart)
                        s.Close()
                        fs.Close()
                    End Using
                End Using
            End Using
            Using reader As New System.IO.StreamReader(sSaveLoc)
                iAvail = CInt(reader.ReadToEnd.Replace(".", "").Substring(0, 4))
                reader.Close()
            End Using
            iDiff = CInt(Application.ProductVersion.Replace(".", "").Substring(0, 4))
            If iAvail > iDiff Then
                CheckForUpdate = True
            Else
                CheckForUpdate = False
            End If
        Catch ex As Exception
            sMsg = "The remote name could not be resolved"
            If InstrCount(ex.ToString, sMsg) > 0 Then
                sMsg = "This program requires an active internet connection. An active internet connection could not be found."
                CustomBox(sMsg, 1)
            Else
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(sProcName, ex)
            End If
        End Try

    End Function

End Module
