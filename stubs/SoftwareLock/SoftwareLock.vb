' STAND-IN for SoftwareLock, the licence component that WelreLor's login sets up as SL. It is not to be
' had; this one holds the settings it is given and always refuses: the software is never registered.
Public Class SoftwareLock
    Public Enum HashAlgorithms
        MD5
    End Enum

    Public Property AppName As String
    Public Property Password As String
    Public Property HashAlgorithm As HashAlgorithms
    Public Property ReferenceLength As Integer
    Public Property RegistryBaseKey As String
    Public Property RegistrySubKey As String

    Public ReadOnly Property isRegistered As Boolean
        Get
            Return False
        End Get
    End Property

    Public Function Register(ByVal serialNo As String) As Boolean
        Return False
    End Function

    Public Function CancelRegistration() As Boolean
        Return False
    End Function
End Class
