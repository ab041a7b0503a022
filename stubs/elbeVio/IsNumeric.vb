' Stands in for one member of the Visual Basic runtime, Microsoft.VisualBasic.Information.IsNumeric,
' with the answer .NET gives. Under the Czech culture (cs-CZ) Mono's runtime takes empty text and
' text of blanks only for a number, .NET does not (a number needs a digit), and CInt of such text
' throws. The program's unqualified IsNumeric calls find this module of its own namespace before
' the project-wide import of Microsoft.VisualBasic; every other value goes to the runtime.
Public Module VisualBasicIsNumeric
    Public Function IsNumeric(Expression As Object) As Boolean
        If TypeOf Expression Is String AndAlso Trim(CStr(Expression)) = "" Then Return False
        Return Microsoft.VisualBasic.Information.IsNumeric(Expression)
    End Function
End Module
