' Stands in for the kitchen timer melreVioTimer.exe that elbeVio starts from its folder
' (mRunFile("melreVioTimer.exe")): a small countdown window that rings at zero.
Module Program
    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New FTimer)
    End Sub
End Module
