Public Class FView

    Private Sub FView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Functions.LokalForm runs only while the caption is still "_", before the caption is
        ' replaced by the recipe name.
        If Me.Text = "_" Then Functions.LokalForm(Me)
        Me.Text = GetFieldValueRecipe("RNAME", False)
        Me.WindowState = FormWindowState.Maximized
        FHtml.Focus()
        SendGAnalytics("FView", "Load", "", "", "")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub FHtml_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles FHtml.DocumentCompleted
    End Sub

    Public Sub RefreshView()
        If FHtml.Url IsNot Nothing AndAlso LCase(Strings.Left(FHtml.Url.ToString, 7)) = "http://" Then Exit Sub
        ' An empty template type becomes "2" and is written back, so later refreshes reuse it.
        If Text_TemplateType.Text = "" Then Text_TemplateType.Text = "2"
        Call RecipePreviewHtm(Text_ID.Text, Text_TemplateType.Text)
        FHtml.DocumentText = PreviewHtml(Text_TemplateType.Text)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        mRunFile("melreVioTimer.exe")
    End Sub

    Private Sub ToolStripButton4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim Document As HtmlDocument = Me.FHtml.Document
        Dim args As Object = Nothing
        ' Clearing first means a missing document or empty selection yields empty text instead of
        ' stale clipboard content.
        Clipboard.Clear()
        If Document IsNot Nothing Then Document.ExecCommand("copy", False, args)
        Dim txtClip As String = Clipboard.GetText()
        ' Words are split on single spaces, e.g. "250 g flour" gives "250", "g", "flour".
        Dim arrTxtClip As String() = Split(txtClip, " ")
        Dim keyChar As Integer
        Dim cFConvertUnit As elbeVio.FConvertUnit
        cFConvertUnit = FConvertUnit
        With cFConvertUnit
            ' Resets the unit so one from an earlier use does not remain when no unit word is
            ' found.
            .FTUnit.SelectedIndex = -1
            For keyChar = 0 To UBound(arrTxtClip)
                If IsNumeric(arrTxtClip(keyChar)) Then
                    .FTQuantity.Text = (arrTxtClip(keyChar))
                Else
                    Dim unit As String = IsUnitConvert(arrTxtClip(keyChar))
                    If unit <> "" Then
                        .FTUnit.Text = unit
                        .FTUnit_initialize.Text = unit
                    End If
                End If
                ' Only the first three words are examined; for "250 g flour", 250 fills the
                ' quantity, "g" is tried as a unit, "flour" is checked, then the loop stops.
                If keyChar > 1 Then
                    Exit For
                End If
            Next
            .ShowDialog()
        End With
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The preview is rebuilt after the modal dialog closes.
        FConvertRecipe.ShowDialog()
        Call RefreshView()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The size only rises up to 10, and the preview is rebuilt only when it changed.
        If App.TemplateMasterSize < 10 Then
            App.TemplateMasterSize = App.TemplateMasterSize + 1
            Call RefreshView()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The size never drops below 1.
        If App.TemplateMasterSize > 1 Then
            App.TemplateMasterSize = App.TemplateMasterSize - 1
            Call RefreshView()
        End If
    End Sub

    Private Sub FTreeCategory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub FTreeCategory_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    End Sub

    Private Sub FCategory_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolButtonIngredients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class
