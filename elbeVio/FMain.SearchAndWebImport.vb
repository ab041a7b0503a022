' Handles three jobs: recipe search filtering, toolbar actions on the recipe preview, and a
' clipboard-driven import that fills CashRecipeImportHtml one field at a time. Typing in
' FTHledejText rebuilds App.QuickOmezeni2 as an OR filter over six recipe columns. Enter, FBHledej
' and the filter controls then run NodeSelectRecipe; the filter controls stay idle while
' NoAutoChangePreview is set. For import, Button2 to Button10 pass indexes 0 to 8 to
' SelectTextFromHtml, which stores the selected text or clipboard picture in the cache and marks
' the button with ImageIndex 2. FBOK and Button_save become enabled from the cache's contents, and
' ClearRecipeImportFMain resets the cache and every indicator.
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the conversion dialog for the selected grid row, then rebuilds its HTML preview.
    ''' Nothing happens if no cell is selected or the row's ID is empty. A recipe whose
    ''' rIsOnlineRecipe is "1" only gets a message.
    ''' </summary>
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        If mIndexCellGrid(FGrid) Then
            If SelectSQL("SELECT rIsOnlineRecipe FROM Recipe WHERE rID =" & SaveField(FGrid.Item(0, mGridRowIndex).Value, "0")) <> "1" Then
                If FGrid.Item(0, mGridRowIndex).Value <> "" Then
                    ' The recipe is reloaded only when the one already loaded has a different RID.
                    ' ConvertCashRecipe is reset only after a reload, so reopening the same recipe
                    ' keeps its current conversion state.
                    If GetFieldValueRecipe("RID", False) <> FGrid.Item(0, mGridRowIndex).Value Then
                        NacteniReceptuQuick(FGrid.Item(0, mGridRowIndex).Value)
                        ConvertCashRecipe = False
                    End If
                    FConvertRecipe.ShowDialog()
                    ' Regenerating the preview after the dialog makes it show the converted
                    ' values, and PreviewHtmlID records which row the preview belongs to.
                    RecipePreviewHtm(FGrid.Item(0, mGridRowIndex).Value, 1)
                    FHtmlRecipe.DocumentText = PreviewHtml(1)
                    PreviewHtmlID = FGrid.Item(0, mGridRowIndex).Value
                End If
            Else
                MsgBox(Lng("ERR00021") & ".", MsgBoxStyle.Information, Lng("ERR00015"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the browser selection through the clipboard and splits it on single spaces to prefill
    ''' the unit calculator. Only the first three tokens are examined. For "250 g flour", "250"
    ''' becomes the quantity, "g" sets the unit if IsUnitConvert recognises it, and "flour" is
    ''' checked the same way.
    ''' </summary>
    Private Sub ToolStripButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton23.Click, ToolStripButton34.Click
        ' The menu toolbar's twin button takes the selection from the menu preview.
        Dim mHtml As WebBrowser = If(sender Is ToolStripButton34, FHtmlMenu, FHtmlRecipe)
        Dim DocText As HtmlDocument = mHtml.Document
        ' Mono's browser keeps no document (README): there the calculator opens with nothing copied.
        If mHtml.DocumentText <> "" Or Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' The clipboard is cleared first so that old clipboard text is not parsed when the
            ' copy produces nothing.
            Clipboard.Clear()
            If DocText IsNot Nothing Then DocText.ExecCommand("copy", False, Nothing)
            Dim Pole() As String = Split(Clipboard.GetText(), " ")
            With FConvertUnit
                ' Clearing the unit selection first means a unit left over from an earlier call
                ' does not survive when no token matches.
                .FTUnit.SelectedIndex = -1
                For t As Integer = 0 To UBound(Pole)
                    If IsNumeric(Pole(t)) Then
                        ' A later numeric token overwrites an earlier one, so the last number
                        ' among the first three tokens wins.
                        .FTQuantity.Text = Pole(t)
                    Else
                        'vyhledani správné jednotky převodu
                        Dim JKM As String = IsUnitConvert(Pole(t))
                        If JKM <> "" Then
                            .FTUnit.Text = JKM
                            .FTUnit_initialize.Text = JKM
                        End If
                    End If
                    ' Leaves the loop after index 2, so with "1 2 3 4" the quantity ends as "3".
                    If t > 1 Then Exit For
                Next
                .ShowDialog(Me)
            End With
        End If
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click, ToolStripButton35.Click
        ' Both toolbar buttons launch the same external timer executable.
        mRunFile("melreVioTimer.exe")
    End Sub

    ''' <summary>
    ''' Only Enter starts a search; other keys just edit the text, which TextChanged turns into the
    ''' filter.
    ''' </summary>
    Private Sub FTHledejText_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FTHledejText.KeyUp
        If e.KeyCode = Keys.Enter Then
            NodeSelectRecipe(False, True, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Editing the text puts the box back to white and rebuilds the quick filter without running
    ''' it. Apostrophes are stripped before SplitSearch, which keeps them out of the SQL. The
    ''' condition for each column is wrapped in parentheses and joined with " OR ", and the trailing
    ''' " OR " is removed. For "soup" this gives six bracketed conditions, from A.rWww through
    ''' A.rProcedure. An empty box clears the filter.
    ''' </summary>
    Private Sub FTHledejText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTHledejText.TextChanged
        ActivateSearch(False, FTHledejText)
        If FTHledejText.Text <> "" Then
            Dim mPole(5) As String
            mPole(0) = "A.rWww"
            mPole(1) = "A.rSearchText"
            mPole(2) = "A.rNote"
            mPole(3) = "A.rAuthor"
            mPole(4) = "A.rName"
            mPole(5) = "A.rProcedure"
            Dim mQuickOmezeni As String = ""
            App.QuickOmezeni2 = ""
            For t As Integer = 0 To UBound(mPole)
                App.QuickOmezeni2 = App.QuickOmezeni2 & "(" & SplitSearch(ReplacedString(FTHledejText.Text, "'", ""), mPole(t), False) & ") OR "
            Next
            App.QuickOmezeni2 = RightDel(App.QuickOmezeni2, " OR ")
        Else
            App.QuickOmezeni2 = ""
        End If
    End Sub

    ''' <summary>
    ''' The green tint appears only when the caller activates it and the box holds text; every other
    ''' case gives white.
    ''' </summary>
    Sub ActivateSearch(ByVal mActivate As Boolean, ByVal mTextBox As TextBox)
        If mTextBox.Text <> "" Then
            If mActivate = True Then
                mTextBox.BackColor = Color.FromArgb(227, 255, 227)
            Else
                mTextBox.BackColor = Color.White
            End If
        Else
            mTextBox.BackColor = Color.White
        End If
    End Sub
    Private Sub FBHledej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBHledej.Click
        ' AppRedyUserAction is False while NodeSelectRecipe runs and is set back to True once it
        ' returns.
        App.AppRedyUserAction = False
        NodeSelectRecipe(True, True, Nothing)
        App.AppRedyUserAction = True
    End Sub
    Private Sub FCSelf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCSelf.CheckedChanged
        ' While NoAutoChangePreview is set, changing this filter does not search. Otherwise it
        ' reruns NodeSelectRecipe with True and False, as the other filter controls below do.
        If NoAutoChangePreview Then Exit Sub
        NodeSelectRecipe(True, False, Nothing)
    End Sub
    Private Sub FCVerifing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCVerifing.CheckedChanged
        If NoAutoChangePreview Then Exit Sub
        NodeSelectRecipe(True, False, Nothing)
    End Sub
    Private Sub FCCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCCheck.CheckedChanged
        If NoAutoChangePreview Then Exit Sub
        NodeSelectRecipe(True, False, Nothing)
    End Sub
    Private Sub FCIsBio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCIsBio.CheckedChanged
        If NoAutoChangePreview Then Exit Sub
        NodeSelectRecipe(True, False, Nothing)
    End Sub
    Private Sub FCIsPicture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCIsPicture.CheckedChanged
        If NoAutoChangePreview Then Exit Sub
        NodeSelectRecipe(True, False, Nothing)
    End Sub
    Private Sub FTHledejSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTHledejSubCategory.SelectedIndexChanged
        If NoAutoChangePreview Then Exit Sub
        NodeSelectRecipe(True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Shows the side panel at 228 pixels or collapses it to 0.
    ''' </summary>
    Private Sub ToolStripButton14_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.CheckStateChanged
        If ToolStripButton14.CheckState = CheckState.Checked Then
            Me.SplitContainer5.SplitterDistance = 228
        Else
            Me.SplitContainer5.SplitterDistance = 0
        End If
        ' Widening and then narrowing by one pixel raises SizeChanged, so the address box is
        ' resized for the new layout.
        ToolStrip4.Width = ToolStrip4.Width + 1
        ToolStrip4.Width = ToolStrip4.Width - 1
    End Sub

    Private Sub ToolStrip4_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip4.SizeChanged
        ' The address box takes the toolbar width minus 250 pixels; an 800-pixel toolbar gives
        ' 550.
        FButtonWww_Address.Width = ToolStrip4.Width - 250
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SelectTextFromHtml(0)
    End Sub
    ''' <summary>
    ''' Index 0 to 8 selects the import field. For every index except 7, the text comes from the RTF
    ''' box when tab 1 is active. Otherwise it comes from the browser selection through a simulated
    ''' Ctrl+C. Blank text shows a message and stores nothing. Any exception in the method shows one
    ''' generic error.
    ''' </summary>
    Sub SelectTextFromHtml(ByVal mTyp As Integer)
        Dim mText$ = ""
        Try
            If mTyp <> 7 Then
                If TabControl2.SelectedIndex = 1 Then
                    mText = RTFBox.SelectedText
                Else
                    FHtmlWww.Document.Focus()
                    Clipboard.Clear()
                    ' SendWait waits until the keystroke is processed, so the clipboard is read
                    ' only after the copy has run.
                    SendKeys.SendWait("^c") ' Ctrl+c
                    mText = Clipboard.GetText()
                End If
                If Trim(mText) = "" Then
                    MsgBox(Lng("MAI00171") & "!" & vbNewLine & Lng("MAI00172") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                    Exit Sub
                End If
            Else
                'picture button object
                Dim IppImage As Image = Clipboard.GetImage
                If IppImage Is Nothing Then
                    MsgBox(Lng("MAI00173") & "!" & vbNewLine & Lng("MAI00174") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                    Exit Sub
                Else
                    PictureBox31.Image = IppImage
                    mText = App.PathApplicationData & "\Temp\~3\~" & GenerCislo() & ".jpg"
                    ' Backslashes are swapped for the platform's separator so the same path works
                    ' outside Windows.
                    PictureBox31.Image.Save(Replace(mText, "\", IO.Path.DirectorySeparatorChar))
                End If
            End If
            Select Case mTyp
                Case 0
                    CashRecipeImportHtml.Name = QuickCleanString(mText)
                    ' The site host is recorded only while a browser document exists.
                    If FHtmlWww.Document IsNot Nothing Then CashRecipeImportHtml.WWW = FHtmlWww.Document.Url.Host
                    Button2.ImageIndex = 2
                Case 1
                    ' eReformatIngredients receives the current ingredients together with the new
                    ' text and its result replaces them.
                    CashRecipeImportHtml.Ingredients_ = eReformatIngredients(mText, CashRecipeImportHtml.Ingredients_)
                    Button3.ImageIndex = 2
                Case 2
                    CashRecipeImportHtml.Procedure_Temp = QuickCleanString(mText)
                    Button4.ImageIndex = 2
                    ' The language is taken from the page's domain only when none is set yet, and
                    ' it is shown in FTLanguage only when that control is visible.
                    If CashRecipeImportHtml.Language = "" AndAlso FHtmlWww.Document IsNot Nothing Then
                        CashRecipeImportHtml.Language = mGetLanguageFromDomain(FHtmlWww.Document.Url.Host)
                        If CashRecipeImportHtml.Language <> "" And FTLanguage.Visible = True Then
                            FTLanguage.Text = CashRecipeImportHtml.Language
                        End If
                    End If
                Case 3
                    ' Servings and time accept numeric text only; anything else is ignored and the
                    ' indicator stays unchanged.
                    If IsNumeric(mText) Then
                        CashRecipeImportHtml.BodyCount = mText
                        Button5.ImageIndex = 2
                    End If
                Case 4
                    If IsNumeric(mText) Then
                        CashRecipeImportHtml.Time = mText
                        Button6.ImageIndex = 2
                    End If
                Case 5
                    CashRecipeImportHtml.Author = QuickCleanString(mText)
                    Button7.ImageIndex = 2
                Case 6
                    CashRecipeImportHtml.Note = QuickCleanString(mText)
                    Button8.ImageIndex = 2
                Case 7
                    CashRecipeImportHtml.Picture = mText
                    Button9.ImageIndex = 2
                    TabControl3.SelectedIndex = 0
                Case 8
                    CashRecipeImportHtml.Video = mText
                    Button10.ImageIndex = 2
                    TabControl3.SelectedIndex = 1
                    ' The video tab is selected and the video is loaded into the import preview at
                    ' once.
                    ShowVideo(FHtmlVideoImport, CashRecipeImportHtml.Video)
            End Select
            ' FBOK becomes enabled once a name, a procedure or ingredients exist. Nothing in this
            ' method disables it again; only ClearRecipeImportFMain does.
            If CashRecipeImportHtml.Name <> "" Or CashRecipeImportHtml.Procedure_Temp <> "" Or CashRecipeImportHtml.Ingredients_ IsNot Nothing Then
                FBOK.Enabled = True
            End If
            mValidateEnabledSave()
        Catch ex As Exception
            MsgBox(Lng("GLO00022") & "!", MsgBoxStyle.Critical, Lng("ERR00011"))
        End Try
    End Sub
    Sub mValidateEnabledSave()
        ' Saving needs a name, at least a procedure or ingredients, and a category.
        If CashRecipeImportHtml.Name <> "" And (CashRecipeImportHtml.Procedure_Temp <> "" Or CashRecipeImportHtml.Ingredients_ IsNot Nothing) And FTCategory.Text <> "" Then
            Button_save.Enabled = True
        Else
            Button_save.Enabled = False
        End If
    End Sub
    Private Sub FBStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBStorno.Click
        ClearRecipeImportFMain()
    End Sub
    Private Sub FBOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBOK.Click
        With FEditRecipe
            ' FID receives the marker "_IMPORT_" instead of a recipe ID before the edit dialog
            ' opens modally.
            .FID.Text = "_IMPORT_"
            .ShowDialog()
        End With
    End Sub
    Sub ClearRecipeImportFMain()
        ' Name, ingredients and procedure go back to ImageIndex 1, the other fields to 0. Only
        ' visible optional controls are reset.
        CashRecipeImportHtml = Nothing
        Button2.ImageIndex = 1
        Button3.ImageIndex = 1
        Button4.ImageIndex = 1
        Button5.ImageIndex = 0
        Button6.ImageIndex = 0
        Button7.ImageIndex = 0
        Button8.ImageIndex = 0
        Button9.ImageIndex = 0
        Button10.ImageIndex = 0
        FBOK.Enabled = False
        Button_save.Enabled = False
        PictureBox31.Image = Nothing
        FHtmlVideoImport.DocumentText = "<html></html>"
        FTCategory.Text = ""
        FTCategoryText.Text = ""
        If FTLanguage.Visible Then FTLanguage.SelectedIndex = -1
        If FTSubCategory.Visible Then FTSubCategory.SelectedIndex = -1
        If FTUserItem1.Visible Then FTUserItem1.SelectedIndex = -1
        If FTUserItem2.Visible Then FTUserItem2.SelectedIndex = -1
        If FTUserItem3.Visible Then FTUserItem3.SelectedIndex = -1
        If FRatA1.Visible Then SetDisplayRatingOn(0, True, False)
        If FRatB1.Visible Then SetDisplayRatingOn(0, True, True)
        If FTCountry.Visible Then FTCountry.SelectedIndex = -1
        If FTIsBio.Visible Then FTIsBio.Checked = False
        ' Failure to delete the temporary picture is ignored so the reset still completes.
        Try
            If File.Exists(App.PathApplicationData & "\Temp\~3\~picturerecipe.jpg") Then
                File.Delete(App.PathApplicationData & "\Temp\~3\~picturerecipe.jpg")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' These handlers copy each control's value into the import cache as it changes.
    ''' </summary>
    Private Sub FTIsBio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTIsBio.CheckedChanged
        CashRecipeImportHtml.IsBIO = FTIsBio.Checked
    End Sub
    Private Sub FTLanguage_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTLanguage.SelectedValueChanged
        CashRecipeImportHtml.Language = FTLanguage.Text
    End Sub
    Private Sub FTRates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTRatingA.ValueChanged
        CashRecipeImportHtml.Rating = FTRatingA.Value
    End Sub
    Private Sub FTDifficulty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTRatingB.ValueChanged
        CashRecipeImportHtml.Difficulty = FTRatingB.Value
    End Sub
    Private Sub FTCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTCountry.SelectedIndexChanged
        ' The country is stored as the ID from eCountryToID, not as the displayed text.
        CashRecipeImportHtml.Country = eCountryToID(FTCountry.Text)
    End Sub
    Private Sub FTSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTSubCategory.SelectedIndexChanged
        ' The subcategory is stored as a list index, so it depends on the order of items in the
        ' combo box.
        CashRecipeImportHtml.SubCategory = FTSubCategory.SelectedIndex
    End Sub
    ''' <summary>
    ''' The language is written on both SelectedValueChanged and SelectedIndexChanged.
    ''' </summary>
    Private Sub FTLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTLanguage.SelectedIndexChanged
        CashRecipeImportHtml.Language = FTLanguage.Text
    End Sub
    Private Sub FTUserItem1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTUserItem1.SelectedIndexChanged
        CashRecipeImportHtml.UserItem1 = FTUserItem1.Text
    End Sub
    Private Sub FTUserItem2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTUserItem2.SelectedIndexChanged
        CashRecipeImportHtml.UserItem2 = FTUserItem2.Text
    End Sub
    Private Sub FTUserItem3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTUserItem3.SelectedIndexChanged
        CashRecipeImportHtml.UserItem3 = FTUserItem3.Text
    End Sub

    Private Sub ToolStripButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton24.Click
        ' The filter lists all supported types first, and FilterIndex 1 selects that entry.
        OpenFileDial.InitialDirectory = Environment.CurrentDirectory
        OpenFileDial.Title = Lng("MAI00192")
        OpenFileDial.Filter = "(*.txt;*.rtf;*.htm;*.html)|*.txt;*.rtf;*.htm;*.html|TXT " & LCase(Lng("MAI00191")) & " (*.txt)|*.txt|RTF " & LCase(Lng("MAI00191")) & " (*.rtf)|*.rtf|HTM " & LCase(Lng("MAI00191")) & " (*.htm,*.html)|*.htm;*.html" 'állományok !!!
        OpenFileDial.FileName = ""
        OpenFileDial.FilterIndex = 1
        If OpenFileDial.ShowDialog = DialogResult.OK Then
            Dim xSoubor As String = OpenFileDial.FileName
            ' The chosen path is shown in the address box and opened in the import browser as if
            ' it were an address.
            FButtonWww_Address.Text = OpenFileDial.FileName
            mNavigateDocument(FButtonWww_Address.Text)
        End If
    End Sub
    ''' <summary>
    ''' Buttons 3 to 10 pass indexes 1 to 8 in order, and Button2 above passes 0.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SelectTextFromHtml(1)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SelectTextFromHtml(2)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SelectTextFromHtml(3)
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        SelectTextFromHtml(4)
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        SelectTextFromHtml(5)
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        SelectTextFromHtml(6)
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        SelectTextFromHtml(7)
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        SelectTextFromHtml(8)
    End Sub

End Class
