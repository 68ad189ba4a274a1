' Stand-in for the licence server's client (com.softwarekey.Client.Compatibility.ProtectionPLUS4).
' There is no licence server here and this client always refuses: every web call fails, without
' calling its address, with error 9105 (no valid server response), which the callers handle, and
' a trigger code never validates. No setting, key or date makes it accept.
Namespace com.softwarekey.Client.Compatibility.ProtectionPLUS4

    ''' <summary>
    ''' A call to one of the licence server's web forms.
    ''' </summary>
    Public MustInherit Class WebFormCall

        ''' <summary>
        ''' Error code of the automation client: invalid server response.
        ''' </summary>
        Public Const INVALID_SERVER_RESPONSE As Integer = 9105

        Public Property LicenseID As Integer
        Public Property Password As String
        Public Property AutomationClientErrorCode As Integer

        ''' <summary>
        ''' The address sURL is not called.
        ''' </summary>
        Protected Sub New(ByVal sURL As String)
        End Sub

        ''' <summary>
        ''' Always fails: False, with AutomationClientErrorCode set.
        ''' </summary>
        Public Function CallWebForm() As Boolean
            AutomationClientErrorCode = INVALID_SERVER_RESPONSE
            Return False
        End Function

    End Class

    ''' <summary>
    ''' Activation: asks for the activation codes of a licence.
    ''' </summary>
    Public Class GetTcData
        Inherits WebFormCall

        Public Property UserCode1 As Integer
        Public Property UserCode2 As Integer
        Public Property ActivationCode1 As Integer
        Public Property ActivationCode2 As Integer
        Public Property LicenseUpdate As String

        Public Sub New(ByVal sURL As String)
            MyBase.New(sURL)
        End Sub

    End Class

    ''' <summary>
    ''' Status of a licence.
    ''' </summary>
    Public Class GetLicenseStatus
        Inherits WebFormCall

        Public Property Status As String

        Public Sub New(ByVal sURL As String)
            MyBase.New(sURL)
        End Sub

    End Class

    ''' <summary>
    ''' Items registered to a licence.
    ''' </summary>
    Public Class GetRegData
        Inherits WebFormCall

        Public Property UserDefinedString5 As String

        Public Sub New(ByVal sURL As String)
            MyBase.New(sURL)
        End Sub

    End Class

    ''' <summary>
    ''' Sends the user's details for a licence.
    ''' </summary>
    Public Class PostRegData
        Inherits WebFormCall

        Public Property LastName As String
        Public Property Phone As String
        Public Property Email As String

        Public Sub New(ByVal sURL As String)
            MyBase.New(sURL)
        End Sub

    End Class

    Public NotInheritable Class PLUS4Methods

        ''' <summary>
        ''' Never valid: there are no activation codes from a licence server here.
        ''' </summary>
        Public Shared Function ValidateTriggerCode(ByVal iActivationCode1 As Integer, ByVal iActivationCode2 As Integer,
                                                   ByVal iUserCode1 As Integer, ByVal iUserCode2 As Integer,
                                                   ByVal iTriggerCode As Integer, ByRef iInstallationCode As Integer,
                                                   ByRef iUnlockCode1 As Integer, ByRef iUnlockCode2 As Integer) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' A number that identifies the computer, from its name: 10000 to 99999, the same for the
        ''' same name.
        ''' </summary>
        Public Shared Function GenerateUserCode2Value(ByVal sComputerName As String) As Integer
            Dim lCode As Long
            For Each chName As Char In If(sComputerName, "").ToUpperInvariant()
                lCode = (lCode * 31 + AscW(chName)) Mod 1000003
            Next
            Return CInt(lCode Mod 90000) + 10000
        End Function

    End Class

End Namespace
