Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Data.SqlServerCe
Imports System.IO
Imports cyneRia.modErrorCodes
Imports cyneRia.modGlobals
Imports cyneRia.modUtilties
Imports cyneRia.modContralArrays

''' <summary>
''' This module loads measurement photos into picMeasPhoto, writes a resized copy to disk, and
''' stores the copy's bytes in the Charts table.
''' </summary>
Friend Module modPhotos

#Region "Module Variable Declarations"

    Private fName As String
    Private iSourceImage As Bitmap

#End Region

#Region "Method to Locate the Photo and Insert into PictureBox"


    ''' <summary>
    ''' senderTag is the index into picMeasPhoto, so it must be within that array's bounds.
    ''' </summary>
    Friend Sub OpenPhoto(ByVal senderTag As Integer, ByVal destFolder As String, ByVal _
                            destFileName As String, ByVal sFileName As String)

        '==========================================================================================
        '   DESCRIPTION:        Opens a user selected photo into a PictureBox.

        '   Parameters:         destFolder = Full path of a directory (String) to which the image
        '                           will be moved or associated with
        '                       destFileName = Name of the moved/resized/associated image (String)
        '                       sFileName = Full path name of the user selected image to be resized or moved (String)
        '
        '   Note:               This block of code is accessed from the frmPhotos cmdOpen_Click event.
        '==========================================================================================

        Dim iX, iY As Integer

        Try
            ' The PictureBox shows the full-size original; only the copy written by resizeImage is
            ' reduced.
            picMeasPhoto(senderTag).Load(sFileName)
            picMeasPhoto(senderTag).SizeMode = PictureBoxSizeMode.Zoom
            Dim img As New Bitmap(sFileName)
            ' Wider images are capped at 240 pixels, with the height scaled to keep the aspect
            ' ratio. For example, 1000 x 750 gives 240 x (750 * 0.24) = 240 x 180, and the Double
            ' result is rounded when it is stored in the Integer.
            If img.Width > 240 Then
                iX = 240
                iY = img.Height * (240 / img.Width)
                'This method maintains the aspect ratio of the image
                'as it is resized for its destination
                resizeImage(sFileName, destFolder, destFileName, iX, iY)
            Else
                ' Images 240 pixels wide or less are rewritten at their own size.
                iX = img.Width
                iY = img.Height
                resizeImage(sFileName, destFolder, destFileName, iX, iY)
            End If
            img.Dispose()

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This follows the same steps as OpenPhoto, for the PictureBox on frmMeasure.
    ''' </summary>
    Friend Sub OpenMeasPhoto(ByVal senderTag As Integer, ByVal destFolder As String, ByVal _
                            destFileName As String, ByVal sFileName As String)

        '==========================================================================================
        '   DESCRIPTION:        Opens a user selected photo into a PictureBox. The PictureBox is
        '                           located on the frmMeasure Form.

        '   Parameters:         destFolder = Full path of a directory (String) to which the image
        '                           will be moved or associated with
        '                       destFileName = Name of the moved/resized/associated image (String)
        '                       sFileName = Full path name of the user selected image to be resized or moved (String)
        '
        '   Note:               This block of code is accessed from the frmMeasure cmdMeasOpen_Click event.
        '==========================================================================================

        Dim iX, iY As Integer

        Try
            picMeasPhoto(senderTag).Load(sFileName)
            picMeasPhoto(senderTag).SizeMode = PictureBoxSizeMode.Zoom
            Dim img As New Bitmap(sFileName)
            If img.Width > 240 Then
                iX = 240
                iY = img.Height * (240 / img.Width)
                resizeImage(sFileName, destFolder, destFileName, iX, iY)
            Else
                iX = img.Width
                iY = img.Height
                resizeImage(sFileName, destFolder, destFileName, iX, iY)
            End If
            img.Dispose()

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Nothing is written when destFolder does not exist or when destFileName has an extension not
    ''' tested below.
    ''' </summary>
    Private Sub resizeImage(ByVal sourceFileName As String, ByVal _
                                destFolder As String, ByVal destFileName As String, _
                                    ByVal x As Integer, ByVal y As Integer)

        Dim photo As New Photo

        Try
            '-----Check for specific image types.
            '------------------------------------
            If Directory.Exists(destFolder) Then 'Does the Destination Folder Exist
                ' The folder and name are joined with no separator, so destFolder must end with
                ' one. The picture is written by GDI+, which takes the path as this system writes it.
                fName = (destFolder & destFileName).Replace("\"c, Path.DirectorySeparatorChar)
                iSourceImage = Image.FromFile(sourceFileName)
                ' For JPEG, only these four spellings match; ".gif", ".bmp" and ".png" match only
                ' in lower case.
                If fName.EndsWith(".jpg") Or fName.EndsWith(".jpeg") Or fName.EndsWith(".JPG") _
                      Or fName.EndsWith(".JPEG") Then
                    ' When FileInUse reports the target as busy, the resized copy is not saved.
                    If Not FileInUse(fName) Then SaveResized(photo, x, y, ImageFormat.Jpeg)
                ElseIf fName.EndsWith(".gif") Then
                    If Not FileInUse(fName) Then SaveResized(photo, x, y, ImageFormat.Gif)
                ElseIf fName.EndsWith(".bmp") Then
                    If Not FileInUse(fName) Then SaveResized(photo, x, y, ImageFormat.Bmp)
                ElseIf fName.EndsWith(".png") Then
                    If Not FileInUse(fName) Then SaveResized(photo, x, y, ImageFormat.Png)
                End If
            End If          'End for the destFolder

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            If iSourceImage IsNot Nothing Then iSourceImage.Dispose()
        End Try

    End Sub

    Private Sub SaveResized(ByVal photo As Photo, ByVal x As Integer, ByVal y As Integer, _
                                ByVal format As ImageFormat)
        Using resized As Image = photo.ResizePhoto(iSourceImage, New Size(x, y))
            resized.Save(fName, format)
        End Using
    End Sub

#End Region

#Region "Methods the Save, Delete, Load Photos from the Database"

    ''' <summary>
    ''' The image is read from the Photos folder under gsSystemPath, and the bytes go into column
    ''' sField of the row whose ChartName matches udtMeas.ChartName.
    ''' </summary>
    Public Sub SaveMeasImageToDB(ByVal sField As String, ByVal sImage As String)
        '==========================================================================================
        '   DESCRIPTION:    Saves the loaded measurement photo to the database.

        '   Parameters:     sField = SqlCe field name
        '                   sImage = Name of photo to save
        '
        '   Note:               This block of code is accessed from the frmMeasure cmdSave_Click event.
        '==========================================================================================
        Dim cnn As SqlCeConnection = Nothing
        Dim cmd As SqlCeCommand = Nothing
        Dim dtaArray As Byte()

        Try
            Dim sPath As String = gsSystemPath & "\Charts\Photos\"
            Dim sFile As String = sPath & sImage
            ' When the photo file is missing, no update runs and the stored image stays unchanged.
            If File.Exists(sFile) Then
                ' Command to update current pattern data record.
                dtaArray = File.ReadAllBytes(sFile)
                cnn = New SqlCeConnection(gsChartsData)
                cmd = New SqlCeCommand("UPDATE Charts SET " & sField & " = @Image1Data " & _
                    "WHERE ChartName = @ChartName", cnn)
                cmd.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = dtaArray
                ' A ChartName of Nothing is sent as an empty string instead of a null parameter.
                cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))

                cnn.Open()
                cmd.ExecuteNonQuery()
                cnn.Close()
            End If
        Catch ex As SqlCeException
            GeneralError(MethodBase.GetCurrentMethod.Name, ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            If cnn IsNot Nothing Then cnn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The row is kept and only the sField column is set to NULL.
    ''' </summary>
    Public Sub DeleteMeasImageFromDB(ByVal sField As String)
        '==========================================================================================
        '   DESCRIPTION:    Deletes the specified field and its contents.

        '   Parameters:         sField = SqlCE field name

        '   Note:               This block of code is accessed from the frmMeasure cmdDelete_Click event.
        '==========================================================================================
        Dim cnn As SqlCeConnection = Nothing
        Dim cmd As SqlCeCommand = Nothing

        Try
            ' Command to update current pattern data record.
            cnn = New SqlCeConnection(gsChartsData)
            cmd = New SqlCeCommand("UPDATE Charts SET " & sField & " = @Image1Data " & _
                "WHERE ChartName = @ChartName", cnn)
            cmd.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = DBNull.Value
            cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))

            cnn.Open()
            cmd.ExecuteNonQuery()
            cnn.Close()
        Catch ex As SqlCeException
            GeneralError(MethodBase.GetCurrentMethod.Name, ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            If cnn IsNot Nothing Then cnn.Dispose()
        End Try

    End Sub

    Public Sub LoadMeasImageFromDB(ByVal sField As String, ByVal iImage As Integer)
        '==========================================================================================
        '   DESCRIPTION:    Loads the photo saved to the database into associated PictureBox.

        '   Parameters:         sField = SqlCE field name
        '==========================================================================================
        Dim cnn As SqlCeConnection = Nothing
        Dim cmd As SqlCeCommand = Nothing

        Try
            cnn = New SqlCeConnection(gsChartsData)
            cmd = New SqlCeCommand("SELECT " & sField & " FROM Charts " & _
            "WHERE ChartName = @ChartName", cnn)
            cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))

            cnn.Open()
            ' ExecuteScalar returns the first column of the first matching row.
            Dim PatImage() As Byte = TryCast(cmd.ExecuteScalar, Byte())
            cnn.Close()
            If PatImage IsNot Nothing Then
                Using ms As New MemoryStream(PatImage)
                    Using srcImage As Image = Image.FromStream(ms)
                        picMeasPhoto(iImage).Image = New Bitmap(srcImage)
                    End Using
                    picMeasPhoto(iImage).SizeMode = PictureBoxSizeMode.Zoom
                End Using
            End If

        Catch ex As SqlCeException
            GeneralError(MethodBase.GetCurrentMethod.Name, ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            If cnn IsNot Nothing Then cnn.Dispose()
        End Try

    End Sub

#End Region
End Module
