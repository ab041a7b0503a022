''' <summary>
''' Progress window of long tasks. Callers show and hide it and set FInfoText, FProgress and
''' FInfoTime themselves (InfoRepainted in GlobalProcedurs.ListsAndSettings.vb fills FInfoTime).
''' </summary>
Public Class FInfo
End Class
