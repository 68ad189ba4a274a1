Imports System.Security.Cryptography
Imports System.Text

' The rest of modLicenseNET: encryption of the fields of the Settings record kept in the ini file.
Partial Module modLicenseNET

    ''' <summary>
    ''' Number of times the key is derived from the pass phrase.
    ''' </summary>
    Private Const KEY_ITERATIONS As Integer = 1000

    ''' <summary>
    ''' Encrypts sText with 128-bit AES under a key derived from sPassPhrase and a random salt.
    ''' Returns the salt followed by the cipher text, as Base64; DecryptString128Bit reverses it.
    ''' </summary>
    Friend Function EncryptString128Bit(ByVal sText As String, ByVal sPassPhrase As String) As String

        Try
            Dim bSalt(7) As Byte
            Using oRandom As New RNGCryptoServiceProvider
                oRandom.GetBytes(bSalt)
            End Using

            Using oAes As Aes = CreateAes128(sPassPhrase, bSalt), oEncryptor As ICryptoTransform = oAes.CreateEncryptor()
                Dim bText() As Byte = Encoding.UTF8.GetBytes(If(sText, ""))
                Dim bCipher() As Byte = oEncryptor.TransformFinalBlock(bText, 0, bText.Length)
                Dim bResult(bSalt.Length + bCipher.Length - 1) As Byte
                bSalt.CopyTo(bResult, 0)
                bCipher.CopyTo(bResult, bSalt.Length)
                EncryptString128Bit = Convert.ToBase64String(bResult)
            End Using

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Function

    ''' <summary>
    ''' Decrypts a value of EncryptString128Bit with the same pass phrase. A value that is not one
    ''' (or another pass phrase) is reported and gives Nothing.
    ''' </summary>
    Friend Function DecryptString128Bit(ByVal sEncrypted As String, ByVal sPassPhrase As String) As String

        Try
            Dim bData() As Byte = Convert.FromBase64String(sEncrypted)
            Dim bSalt(7) As Byte
            Array.Copy(bData, bSalt, bSalt.Length)

            Using oAes As Aes = CreateAes128(sPassPhrase, bSalt), oDecryptor As ICryptoTransform = oAes.CreateDecryptor()
                Dim bText() As Byte = oDecryptor.TransformFinalBlock(bData, bSalt.Length, bData.Length - bSalt.Length)
                DecryptString128Bit = Encoding.UTF8.GetString(bText)
            End Using

        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try

    End Function

    ''' <summary>
    ''' AES with a 128-bit key and its initialisation vector, both derived from the pass phrase
    ''' and the salt.
    ''' </summary>
    Private Function CreateAes128(ByVal sPassPhrase As String, ByVal bSalt() As Byte) As Aes

        Dim oAes As Aes = Aes.Create()
        Using oKey As New Rfc2898DeriveBytes(If(sPassPhrase, ""), bSalt, KEY_ITERATIONS)
            oAes.KeySize = 128
            oAes.Key = oKey.GetBytes(16)
            oAes.IV = oKey.GetBytes(16)
        End Using
        Return oAes

    End Function

End Module
