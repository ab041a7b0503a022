' Stands in for the COM automation object "AbraOLE.Application" of the host program that
' eAdminImportPackage logs into (CreateObject("AbraOLE.Application")); that program is not here.
' Mono's CreateObject finds this class by its ProgId attribute. Only Login is used: the caller
' ignores its result and goes on importing, so the stand-in accepts the login and returns True.
<System.Runtime.InteropServices.ProgId("AbraOLE.Application")>
Public Class AbraOLEApplication
    Public Function Login(ByVal mUserName As String, ByVal mPassword As String) As Boolean
        Return True
    End Function
End Class
