' Reports an unhandled exception to the user. When a framework check passes and the user agrees,
' it gathers system details, the exception and the error log file into a message for the default
' mail client, with that log attached, and then deletes the log. The override runs the base
' handling, which raises the event that calls this handler, and then ends the process under Mono
' when the application is to exit.
Namespace My
Partial Friend Class MyApplication

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        ' When the framework check fails, only the notice is shown and no report is built;
        ' e.ExitApplication is left unchanged, so the application still ends.
        If Functions.IsNetFramework4Extended() = False Then
            MsgBox("Došlo k chybě, která je s největší pravděpodobností způsobená absencí NetFramework 4 Extended." & vbCrLf & "Z webu programu elbeVio (www.recipes-app.example/download) stáhněte a nainstalujte NetFramework 4.0." & vbCrLf & vbCrLf & "Program bude ukončen", vbCritical, "Ukončení programu")
            Return
        End If
        If MsgBox("V programu došlo k chybě!" & vbCrLf & vbCrLf & _
                  "Přeje te si odeslat chybu výrobci programu?" & vbCrLf & _
                  "Pomůžete tím odstranit vzniklou chybu.", vbYesNo Or vbCritical, "Chyba v programu") = vbYes Then

            WriteErrorLog(e.Exception.ToString)
            Dim sErrorlog As String
            ' The log path is built from App.PathApplicationData and App.Ekucharka_ID; the same
            ' path is read, attached and deleted below.
            If IO.File.Exists(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log") = True Then
                sErrorlog = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log", EncodeWin)
            Else
                sErrorlog = ""
            End If
            Dim sInnerException As String
            ' Empty strings here and for a missing log keep the concatenation into sMessage valid.
            If e.Exception.InnerException IsNot Nothing Then
                sInnerException = e.Exception.InnerException.ToString
            Else
                sInnerException = ""
            End If
            Dim sMessage As String
            sMessage = "OS: " & Environment.OSVersion.ToString & vbCrLf
            sMessage = sMessage & "64BitOS: " & Environment.Is64BitOperatingSystem.ToString & vbCrLf
            sMessage = sMessage & "ProcesorCount: " & Environment.ProcessorCount.ToString & vbCrLf
            sMessage = sMessage & "elbeVioVersion: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & vbCrLf
            sMessage = sMessage & "elbeVioLanguage: " & App.Language & vbCrLf
            sMessage = sMessage & vbCrLf & vbCrLf & "Chyba:" & vbCrLf & e.Exception.Message.ToString & vbCrLf & vbCrLf & sInnerException & vbCrLf & vbCrLf & e.Exception.StackTrace & vbCrLf & vbCrLf & "---------" & vbCrLf & sErrorlog

            SendDefaultEmailClient("err@recipes-app.example", "Hlášení chyby v programu elbeVio", sMessage, App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log")
            ' The log is deleted only after the mail client call returns, so the attached path
            ' still exists during that call.
            If IO.File.Exists(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log") = True Then
                IO.File.Delete(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log")
            End If
            MsgBox("Program bude ukončen", MsgBoxStyle.Information, "Ukončení programu")
        End If
    End Sub

    ''' <summary>
    ''' Under Mono the Application.Exit that follows the handler ends only the message loop of the dialog
    ''' the exception came from, so the process would stay with the database open and a new start would
    ''' hand over to it. The process ends here instead.
    ''' </summary>
    Protected Overrides Function OnUnhandledException(ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) As Boolean
        ' The base call raises UnhandledException, so the handler above has already run before the
        ' Mono check.
        OnUnhandledException = MyBase.OnUnhandledException(e)
        ' Type.GetType finds Mono.Runtime only when running on Mono; the process then exits with
        ' code 0.
        If e.ExitApplication AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then Environment.Exit(0)
    End Function
End Class

End Namespace
