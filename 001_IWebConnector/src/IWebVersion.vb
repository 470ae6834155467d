''' <summary>
''' The IWeb version of the web service at the address in the settings.
''' </summary>
Public Class IWebVersion
    Public Shared Function GetVersion() As IWebVersion_Info
        Dim IWebService As New IWeb.WebService
        Dim hostversion As New IWebVersion_Info
        hostversion.VersionName = IWebService.GetVersion()
        ' "01.01.00" is version number 10100.
        hostversion.VersionNumber = CInt(hostversion.VersionName.Replace(".", ""))
        Return hostversion
    End Function

    ''' <summary>
    ''' True when the server's version is at least MinimumVersion, for example 10100.
    ''' </summary>
    Public Shared Function CheckVersion(ByVal MinimumVersion As Integer) As Boolean
        Return GetVersion().VersionNumber >= MinimumVersion
    End Function
End Class

Public Class IWebVersion_Info
    Public Property VersionName As String
    Public Property VersionNumber As Integer
End Class
