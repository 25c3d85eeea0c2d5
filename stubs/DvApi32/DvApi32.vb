' Stand-in for the David server's DvApi32 API, which can't be had here. It holds only what
' BrivaNia calls: Logon answers with the folder named by the environment variable DAVID_ROOT
' as the David root, and fails, as a failed logon does, where DAVID_ROOT is unset or empty.

Public Enum DvLoginOptions
    Standard = 1
End Enum

Public Interface DavidAPI
    Property LoginOptions As DvLoginOptions
    Function Logon() As Account
End Interface

<Runtime.InteropServices.ProgId("DVOBJAPILib.DvISEAPI")>
Public Class DvISEAPI
    Implements DavidAPI

    Public Property LoginOptions As DvLoginOptions Implements DavidAPI.LoginOptions

    Public Function Logon() As Account Implements DavidAPI.Logon
        Dim root As String = Environment.GetEnvironmentVariable("DAVID_ROOT")
        If String.IsNullOrEmpty(root) Then
            Throw New InvalidOperationException("Anmeldung fehlgeschlagen: DAVID_ROOT ist nicht gesetzt.")
        End If
        Return New Account(root)
    End Function
End Class

Public Class Account
    Public ReadOnly Property DavidRoot As String

    Public Sub New(ByVal root As String)
        DavidRoot = root
    End Sub

    Public Sub Logoff()
    End Sub
End Class
