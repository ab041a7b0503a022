' Stands in for the Windows Script Host COM object "WScript.Shell" (CreateObject("WScript.Shell")),
' which is not available here; FSettings uses it to create the autostart shortcut.
' Mono's CreateObject finds this class by its ProgId attribute. CreateShortcut returns a link object;
' its Save writes the values as a plain .desktop-like text file at the shortcut's path.
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell
    Public Function CreateShortcut(ByVal mPath As String) As WScriptShortcut
        Return New WScriptShortcut(mPath)
    End Function
End Class

Public Class WScriptShortcut
    Public TargetPath As String = ""
    Public Arguments As String = ""
    Public WorkingDirectory As String = ""
    Public WindowStyle As Integer = 1
    Public IconLocation As String = ""
    Private mFullName As String

    Public Sub New(ByVal mPath As String)
        mFullName = mPath
    End Sub

    Public Sub Save()
        IO.File.WriteAllText(mFullName, "[Desktop Entry]" & vbLf &
                             "Type=Application" & vbLf &
                             "Name=" & IO.Path.GetFileNameWithoutExtension(mFullName) & vbLf &
                             "Exec=""" & TargetPath & """ " & Arguments & vbLf &
                             "Path=" & WorkingDirectory & vbLf &
                             "Icon=" & IconLocation & vbLf &
                             "X-WindowStyle=" & WindowStyle & vbLf)
    End Sub
End Class
