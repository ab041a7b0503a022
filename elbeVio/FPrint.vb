''' <summary>
''' Lets the user either print what the WebBrowser control shows or export the current selection to
''' a file through a per-language template. Export builds a save-dialog filter from the .tpf
''' templates on disk and maps the chosen filter back to a template. It fills that template with
''' SelectedIds through the menu or recipe routine, then adjusts bold and line-break tags for the
''' target format before writing.
''' </summary>
Public Class FPrint

    Private Sub Print_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser.ShowPrintDialog()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WebBrowser.ShowPrintDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' LokalForm runs only when the caption equals "_Tisk"; the analytics load event is sent on
    ''' every load.
    ''' </summary>
    Private Sub FPrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        If Me.Text = "_Tisk" Then Call LokalForm(Me)

        GlobalProcedurs.SendGAnalytics("FPrint", "Load")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click

        Dim Ext As String = ""
        Dim ToExport As Integer = 0
        Dim Extensions As New Dictionary(Of String, String)
        Dim filterBuilder As New System.Text.StringBuilder()
        Dim indx As Integer

        ToExport = 0

        ' Templates come from the folder for the current App.Language, and only names ending in
        ' .tpf, in any case, are used.
        Dim Files As String() = System.IO.Directory.GetFiles(App.PathApplicationData & "\Templates\Export\" & App.Language)
        Extensions.Clear()
        ' Slot 0 stays unused so each entry's index matches the 1-based
        ' SaveFileDialog.FilterIndex.
        Dim indxArr(0) As String

        For indx = 0 To UBound(Files)
            If LCase(Microsoft.VisualBasic.Right(Files(indx), 4)) = ".tpf" Then
                Files(indx) = mFileSuck(Files(indx))
                ' Ext is the result of mFileSuck with its last four characters removed.
                Ext = Strings.Left(Files(indx), Len(Files(indx)) - 4)
                ' Extensions acts as a set, so a type seen twice gets one filter entry. Example:
                ' the names rtf then csv give the filter "(*.rtf)|*.rtf|(*.csv)|*.csv" and indxArr
                ' {"", "rtf", "csv"}, so FilterIndex 2 picks csv.
                If Not (Extensions.TryGetValue(Ext, "1")) Then
                    If filterBuilder.ToString <> "" Then filterBuilder.Append("|")
                    filterBuilder.Append("(*." & Ext & ")|*." & Ext)

                    Extensions.Add(Ext, "1")
                    ToExport = ToExport + 1
                    ReDim Preserve indxArr(ToExport)
                    indxArr(ToExport) = Ext
                End If
            End If
        Next

        With SaveFileDialog
            .InitialDirectory = System.Environment.CurrentDirectory
            .Title = Lng("PRT00003")
            .Filter = filterBuilder.ToString()

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim FileToSave As String = SaveFileDialog.FileName
                If Not FileToSave = "" Then

                    Dim TypeOfExport As String = indxArr(SaveFileDialog.FilterIndex)

                    Dim Template As Object = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\Export\" & App.Language & "\" & TypeOfExport & ".tpf", EncodeWin)

                    Dim strID As New Text.StringBuilder
                    ' The ids are joined into one comma-separated list for the template routine.
                    For indx = 0 To UBound(SelectedIds)
                        If indx > 0 Then strID.Append(",")
                        strID.Append(SelectedIds(indx))
                    Next

                    If FIsMenu.Checked Then
                        Template = GlobalProcedurs.eRunTemplateMenu(Template, strID.ToString, True, True)
                    Else
                        Template = GlobalProcedurs.eRunTemplateRecipes(Template, strID.ToString, True, True)
                    End If

                    ' Bold tags are removed. Uppercase <BR> is lowered so that one <br>
                    ' replacement catches both spellings: rtf gets the RTF line word, csv and txt
                    ' get newlines, and other types keep <br>.
                    Template = ReplacedString(Template, "<b>", "")
                    Template = ReplacedString(Template, "</b>", "")
                    Template = ReplacedString(Template, "<B>", "")
                    Template = ReplacedString(Template, "</B>", "")
                    Template = ReplacedString(Template, "<BR>", "<br>")
                    If LCase(TypeOfExport) = "rtf" Then
                        Template = ReplacedString(Template, "<br>", "\line ")
                    ElseIf LCase(TypeOfExport) = "csv" Or LCase(TypeOfExport) = "txt" Then
                        Template = ReplacedString(Template, "<br>", vbNewLine)
                    End If


                    ' Nothing is written for an empty result; otherwise the file is overwritten in
                    ' EncodeWin and its path is reported.
                    If Template <> "" Then
                        My.Computer.FileSystem.WriteAllText(FileToSave, Template, False, EncodeWin)

                        MsgBox(Lng("PRT00004") & "." & vbNewLine & vbNewLine & Lng("PRT00005") & ": " & FileToSave, vbInformation, Lng("PRT00003"))
                    End If
                End If

            End If

        End With
    End Sub

End Class
