Imports FirebirdSql.Data.FirebirdClient

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region " Constants "

    ' SaveField type codes (0 text, 1 number).
    Friend Const FieldText As Integer = 0
    Friend Const FieldNum As Integer = 1

#End Region

#Region " Recipes and menus of the grids "

    ''' <summary>
    ''' Edits the recipe of the current FGrid row, and an empty ID does nothing. NacteniReceptuQuick
    ''' loads that recipe before FEditRecipe opens. The recipe grid is reloaded after the dialog
    ''' closes whatever its result, unlike mEditMenu, which reloads only on OK.
    ''' </summary>
    Sub mEditRecipe()
        Dim mID As String = GetGridActualID(FGrid)
        If mID <> "" Then
            NacteniReceptuQuick(mID)
            ConvertCashRecipe = False
            With FEditRecipe
                .FID.Text = mID
                .ShowDialog()
            End With
            NodeSelectRecipe(True, False, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens FMassCorrection for the marked (or selected) rows: mass edit, or search when
    ''' isMassCorrection is False.
    ''' </summary>
    Sub mMassCorrection(ByVal isMassCorrection As Boolean, ByVal isMenu As Boolean)
        ' The IDs go into the shared SelectedIds before the dialog opens. mDeleteRecipes, mPrint
        ' and mAddToCallendar pass their IDs the same way.
        If isMenu Then SelectedIds = GetSelectGridRow(FGrid2) Else SelectedIds = GetSelectGridRow(FGrid)
        ' An empty first ID is taken as nothing selected. A mass edit then stops, while a search
        ' (isMassCorrection False) still opens.
        If isMassCorrection And SelectedIds(0) = "" Then Exit Sub
        With FMassCorrection
            .FIsMenu.Checked = isMenu
            .FIsSearch.Checked = Not isMassCorrection
            .ShowDialog(Me)
        End With
    End Sub

    Sub mDeleteRecipes()
        ' Only the IDs are stored here, and the deletion is left to FDeleteRecipe. RunDeleteMenu,
        ' by contrast, asks and deletes menus itself.
        SelectedIds = GetSelectGridRow(FGrid)
        If SelectedIds(0) <> "" Then FDeleteRecipe.ShowDialog(Me)
    End Sub

    Sub RunDeleteMenu()
        Dim mIDs() As String = GetSelectGridRow(FGrid2)
        If mIDs(0) = "" Then Exit Sub
        ' The prompt shows how many menus will go: three marked IDs give UBound 2, so the text
        ' ends in " (3)?". Only a Yes answer deletes anything.
        If MsgBox(Lng("GLO00030") & " (" & (UBound(mIDs) + 1) & ")?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
            For Each mID As String In mIDs
                mDeleteMenu(mID)
            Next
            ' Tags are tidied and the menu grid is reloaded once, after every menu has been
            ' deleted, not once per menu.
            OptimalizeTags()
            NodeSelectRecipeMenu(True, False)
        End If
    End Sub

    Sub mEditMenu()
        Dim mID As String = GetGridActualID(FGrid2)
        If mID <> "" Then
            FEditMenu.FID.Text = mID
            ' The menu grid reloads only when the editor closes with OK, so a cancelled edit keeps
            ' the current listing.
            If FEditMenu.ShowDialog(Me) = DialogResult.OK Then NodeSelectRecipeMenu(True, False)
        End If
    End Sub

    Sub AddRatingRecipe()
        Dim mID As String = GetGridActualID(FGrid)
        ' The ID is appended as "&rid=" after the page name, so an ID of 42 ends the address with
        ' "&rid=42". ShowPostRecipe builds its address the same way with the discussion page.
        If mID <> "" Then OpenUrl(WWWAddressECB & "/" & FileWithSendRating & "&rid=" & mID)
    End Sub

    Sub ShowPostRecipe()
        Dim mID As String = GetGridActualID(FGrid)
        If mID <> "" Then OpenUrl(WWWAddressECB & "/" & FileWithShowDiscussion & "&rid=" & mID)
    End Sub

    ''' <summary>
    ''' Full view of the current recipe, or of the current menu through the MasterMenu template (8).
    ''' </summary>
    Private Sub mShowFull(ByVal isMenu As Boolean)
        ' Recipes go straight to ShowFullRecipe. The menu branch checks for an empty ID itself and
        ' renders with template 8.
        If Not isMenu Then
            ShowFullRecipe(GetGridActualID(FGrid))
        Else
            Dim mID As String = GetGridActualID(FGrid2)
            If mID = "" Then Exit Sub
            ' This call runs before PreviewHtml(8) is read for the document text.
            RecipePreviewHtm(mID, 8)
            With FView
                .FHtml.DocumentText = PreviewHtml(8)
                .Text_ID.Text = mID
                .Text_TemplateType.Text = "8"
                .ShowDialog()
                ' ShowFullRecipe leaves the type empty (recipe template), so it is cleared again.
                .Text_TemplateType.Text = ""
            End With
        End If
    End Sub

    ''' <summary>
    ''' The recipe IDs of the marked (or selected) menus, in menu order; at least one element.
    ''' </summary>
    Private Function mMenuRecipeIds() As String()
        ' For every marked (or selected) menu, the rows are loaded, sorted by RLIST, and their
        ' recipe IDs trimmed and appended. Two menus with three rows each give six IDs, first menu
        ' first, and a recipe used in both menus appears twice.
        Dim mIDs As New List(Of String)
        For Each mMenuID As String In GetSelectGridRow(FGrid2)
            If mMenuID <> "" Then
                ' Main.CashMenuRowDataTable is read right after this call, so each menu's rows are
                ' taken before the next menu's load. When the table is Nothing the menu adds no
                ' IDs.
                NacteniMenuQuick(mMenuID)
                If Main.CashMenuRowDataTable IsNot Nothing Then
                    ' The empty filter keeps every row, and the sort key orders the rows by their
                    ' list position.
                    For Each mRow As DataRow In Main.CashMenuRowDataTable.Select("", "RLIST ASC")
                        mIDs.Add(Trim(mRow("RRECIPE_ID").ToString))
                    Next
                End If
            End If
        Next
        ' Callers test element 0 for "", so an empty result comes back as one empty ID instead of
        ' an empty array.
        If mIDs.Count = 0 Then mIDs.Add("")
        Return mIDs.ToArray
    End Function

    Private Sub mAddToCallendar(ByVal mIDs() As String)
        ' With no recipes no dialog opens. Otherwise the IDs go to SelectedIds and Text_ID is
        ' emptied before FAddCallendar opens.
        If mIDs(0) = "" Then Exit Sub
        SelectedIds = mIDs
        FAddCallendar.Text_ID.Text = ""
        FAddCallendar.ShowDialog(Me)
    End Sub

    Private Sub mAddToShoppingList(ByVal mIDs() As String)
        ' An empty first ID, which mMenuRecipeIds returns for menus without recipes, adds nothing
        ' to the shopping list.
        If mIDs(0) <> "" Then mAddRecipesToShoppingList(mIDs, True)
    End Sub

    Private Sub mPrint(ByVal isMenu As Boolean)
        ' The IDs reach PrintRecipeMenu through SelectedIds, the same way as in mMassCorrection,
        ' and printing runs only when at least one ID came back.
        If isMenu Then SelectedIds = GetSelectGridRow(FGrid2) Else SelectedIds = GetSelectGridRow(FGrid)
        If SelectedIds(0) <> "" Then PrintRecipeMenu("", isMenu)
    End Sub

    Sub SelectGrid(ByVal mGrid As DataGridView, ByVal mCheck As Boolean)
        ' SelectGrid, SelectAllGrid and SelectInversGrid differ only in the rows they pass and the
        ' mode: selected rows, all rows, or all rows inverted.
        mMarkRows(mGrid, mGrid.SelectedRows, mCheck, False)
    End Sub

    Sub SelectAllGrid(ByVal mGrid As DataGridView, ByVal mCheck As Boolean)
        mMarkRows(mGrid, mGrid.Rows, mCheck, False)
    End Sub

    Sub SelectInversGrid(ByVal mGrid As DataGridView)
        mMarkRows(mGrid, mGrid.Rows, False, True)
    End Sub

    ''' <summary>
    ''' Sets the MARK check column of the given rows; the marked count is shown once at the end.
    ''' </summary>
    Private Sub mMarkRows(ByVal mGrid As DataGridView, ByVal mRows As IEnumerable, ByVal mCheck As Boolean, ByVal mInvers As Boolean)
        Dim mIdx As Integer = GetIndexColumn(mGrid, "MARK")
        ' EndEdit commits any pending cell edit before the loop overwrites the values.
        mGrid.EndEdit()
        ' While the flag is set, FGrid2_CellValueChanged returns at once, so the marks are not
        ' recounted for every changed cell.
        NoShowSelectInformation = True
        For Each mRow As DataGridViewRow In mRows
            ' In invert mode the value is worked out per row: a cell reading "True" becomes False,
            ' and anything else, including an empty cell, becomes True. Rows that are True, False
            ' and empty end as False, True and True.
            If mInvers Then mCheck = (Convert.ToString(mRow.Cells(mIdx).Value) <> "True")
            mRow.Cells(mIdx).Value = mCheck
        Next
        NoShowSelectInformation = False
        ' The count handler of the grid that changed is called once, directly, with Nothing as its
        ' event arguments.
        If mGrid Is FGrid2 Then FGrid2_CellValueChanged(mGrid, Nothing) Else FGrid_CellValueChanged(mGrid, Nothing)
    End Sub

    ''' <summary>
    ''' Runs one statement with the single parameter @p and returns the first value ("" for none).
    ''' </summary>
    Private Function mSQLParam(ByVal mSQL As String, ByVal mValue As String) As String
        ' Returns "" when the connection cannot be opened. The value is bound as @p instead of
        ' being joined into the SQL text as the SaveField calls are. A Nothing or DBNull result
        ' converts to "", which is also what INSERT and DELETE statements give back, so callers of
        ' those ignore the return value.
        If Not OpenSQLConnection("", False) Then Return ""
        Using mCommand As New FbCommand(mSQL, myConnection)
            mCommand.Parameters.AddWithValue("@p", mValue)
            Return Trim(Convert.ToString(mCommand.ExecuteScalar()))
        End Using
    End Function

#End Region

#Region " Import panel of the Www tab "

    ''' <summary>
    ''' Shows only the import items chosen in Settings (eImportItem_*) and fills their lists once.
    ''' </summary>
    Sub InicializeImportItems()
        Dim mShow As Boolean
        ' Each eImportItem_* setting shows its label and field only when it reads 1, and a missing
        ' setting defaults to "0", which hides them. Lists are filled only when shown and still
        ' empty, so calling this method again does not reload them.
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_Rating", "0")))
        Label5.Visible = mShow : Panel4.Visible = mShow
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_Dificulty", "0")))
        Label6.Visible = mShow : Panel5.Visible = mShow
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_Country", "0")))
        Label7.Visible = mShow : FTCountry.Visible = mShow
        If mShow And FTCountry.Items.Count = 0 Then NacteniZemi(FTCountry, True)
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_Subcategory", "0")))
        Label8.Visible = mShow : FTSubCategory.Visible = mShow
        If mShow And FTSubCategory.Items.Count = 0 Then NacteniSubKategorie(FTSubCategory)
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_Language", "0")))
        Label10.Visible = mShow : FTLanguage.Visible = mShow
        If mShow And FTLanguage.Items.Count = 0 Then NacteniJazyku(FTLanguage, False, True)
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_Tag", "0")))
        Label4.Visible = mShow : TableLayoutPanel14.Visible = mShow
        FTIsBio.Visible = (1 = mCInt(NactiNastaveni("eImportItem_Bio", "0")))

        ' User fields need both the import setting and a visible field definition.
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_UserItem1", "0"))) And App.UserFieldDefVisible1
        FLUserItem1.Visible = mShow : FTUserItem1.Visible = mShow : FLUserItem1.Text = App.UserFieldDefName1 & ":"
        If mShow And FTUserItem1.Items.Count = 0 Then NacteniDefPolozek(FTUserItem1, 1)
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_UserItem2", "0"))) And App.UserFieldDefVisible2
        FLUserItem2.Visible = mShow : FTUserItem2.Visible = mShow : FLUserItem2.Text = App.UserFieldDefName2 & ":"
        If mShow And FTUserItem2.Items.Count = 0 Then NacteniDefPolozek(FTUserItem2, 2)
        mShow = (1 = mCInt(NactiNastaveni("eImportItem_UserItem3", "0"))) And App.UserFieldDefVisible3
        FLUserItem3.Visible = mShow : FTUserItem3.Visible = mShow : FLUserItem3.Text = App.UserFieldDefName3 & ":"
        If mShow And FTUserItem3.Items.Count = 0 Then NacteniDefPolozek(FTUserItem3, 3)
    End Sub

    ''' <summary>
    ''' Shows mValue stars (FRatA rating, FRatB difficulty) and stores the value in FTRatingA/B.
    ''' With mSelect the stars flash as selected until TimerA/TimerB draws them normally.
    ''' </summary>
    Sub SetDisplayRatingOn(ByVal mValue As Integer, ByVal mSelect As Boolean, ByVal mDifficulty As Boolean)
        ' Draws five stars for the value. With mValue 3 and mSelect True, stars one to three get
        ' rating_select and stars four and five get rating_off. A value of 0 turns every star off,
        ' and any value above 5 turns every star on.
        Dim mStars() As PictureBox
        If mDifficulty Then
            mStars = {FRatB1, FRatB2, FRatB3, FRatB4, FRatB5}
            FTRatingB.Value = mValue
            ' A click starts the timer. Its tick redraws with mSelect False, which disables the
            ' timer again here, so the selected look lasts one interval.
            TimerB.Enabled = mSelect
        Else
            mStars = {FRatA1, FRatA2, FRatA3, FRatA4, FRatA5}
            FTRatingA.Value = mValue
            TimerA.Enabled = mSelect
        End If
        For mI As Integer = 0 To 4
            If mI >= mValue Then
                mStars(mI).Image = My.Resources.rating_off
            ElseIf mSelect Then
                mStars(mI).Image = My.Resources.rating_select
            Else
                mStars(mI).Image = My.Resources.rating_on
            End If
        Next
    End Sub

    Private Sub FRatA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FRatA1.Click, FRatA2.Click, FRatA3.Click, FRatA4.Click, FRatA5.Click
        ' The star number is the last character of the control name.
        SetDisplayRatingOn(CInt(Strings.Right(CType(sender, Control).Name, 1)), True, False)
    End Sub

    Private Sub FRatB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FRatB1.Click, FRatB2.Click, FRatB3.Click, FRatB4.Click, FRatB5.Click
        ' Same as FRatA_Click, for the difficulty stars.
        SetDisplayRatingOn(CInt(Strings.Right(CType(sender, Control).Name, 1)), True, True)
    End Sub

    Private Sub TimerA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerA.Tick
        ' The value is read back from FTRatingA, so the redraw shows whatever was stored there
        ' last.
        SetDisplayRatingOn(CInt(FTRatingA.Value), False, False)
    End Sub

    Private Sub TimerB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerB.Tick
        SetDisplayRatingOn(CInt(FTRatingB.Value), False, True)
    End Sub

    Private Sub FTTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTTag.TextChanged
        ' The cache holds the comma-separated text, and Button_save_Click later splits it on
        ' commas into TagList.
        CashRecipeImportHtml.Tags = FTTag.Text
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' FAddTag empties its list unless closed with OK, so only confirmed tags are added.
        FAddTag.ShowDialog(Me)
        ' Each checked tag is appended after a comma unless the box is empty. "a" plus "b" and "c"
        ' gives "a,b,c", and an empty box gives "b,c". Each append raises FTTag_TextChanged, which
        ' updates the cache.
        For Each mTag As String In FAddTag.FTagList.CheckedItems
            If FTTag.Text <> "" Then FTTag.Text &= ","
            FTTag.Text &= mTag
        Next
    End Sub

    ''' <summary>
    ''' Saves the captured recipe directly, without the recipe editor (FBOK opens the editor).
    ''' </summary>
    Private Sub Button_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_save.Click
        ' TmpDataRecipe is taken from the import cache, and the fields below are then set before
        ' SaveRecipe runs.
        TmpDataRecipe = CashRecipeImportHtml
        TmpDataRecipe.Id = ""
        TmpDataRecipe.Date_ = CStr(Now)
        TmpDataRecipe.Unit = App.DefaultUnit
        ' A body count of zero or less turns conversion off, for example for 0 portions.
        TmpDataRecipe.IsNoConversion = (TmpDataRecipe.BodyCount <= 0)
        ' A negative subcategory such as "-1" is stored as "0".
        If mCInt(TmpDataRecipe.SubCategory) < 0 Then TmpDataRecipe.SubCategory = "0"
        TmpDataRecipe.Procedures = GetProceduresFromXML(TmpDataRecipe.Procedure_Temp)
        ' Missing ingredients become a one-element array, so GetEnergyValueRecipe is never handed
        ' Nothing.
        If TmpDataRecipe.Ingredients_ Is Nothing Then ReDim TmpDataRecipe.Ingredients_(0)
        TmpDataRecipe.EnergyValue = GetEnergyValueRecipe(TmpDataRecipe.Ingredients_)
        TmpDataRecipe.TagList = Split(TmpDataRecipe.Tags, ",")
        ' When eExistRecipe returns True, nothing is saved and the import panel keeps its fields.
        If eExistRecipe(TmpDataRecipe.Name, TmpDataRecipe.Procedure_Temp, True, "") Then Exit Sub
        ' A result of "ERR" leaves the panel filled. Any other result clears the panel and shows
        ' the non-modal OK dialog.
        If SaveRecipe() <> "ERR" Then
            ClearRecipeImportFMain()
            With FOkDialog
                .FText.Text = Lng("GLO00029")
                .Show()
            End With
        End If
    End Sub

    Private Sub FTHledejText2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FTHledejText2.KeyUp
        ' Enter reruns the menu search with the filter already built by FTHledejText2_TextChanged.
        If e.KeyCode = Keys.Enter Then NodeSelectRecipeMenu(True, True)
    End Sub

    Private Sub FTHledejText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTHledejText2.TextChanged
        ' Same as FTHledejText for recipes, over the menu name and note.
        ActivateSearch(False, FTHledejText2)
        If FTHledejText2.Text <> "" Then
            ' Apostrophes are removed before the filter is built, so "Jo's" searches for "Jos". A
            ' row matches when either the name part or the note part holds.
            Dim mText As String = ReplacedString(FTHledejText2.Text, "'", "")
            App.QuickOmezeniMenu2 = "(" & SplitSearch(mText, "A.rName", False) & ") OR (" & SplitSearch(mText, "A.rNote", False) & ")"
        Else
            App.QuickOmezeniMenu2 = ""
        End If
    End Sub

    Private Sub FCCheck2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCCheck2.CheckedChanged, FCSelf2.CheckedChanged, FCVerifing2.CheckedChanged, FTHledejSubCategory2.SelectedIndexChanged
        ' Skipped while a tab loads its settings into these controls.
        If NoAutoChangePreview Or Not App.AppRedyUserAction Then Exit Sub
        ' The three check boxes are copied to App before the reload.
        App.OmezeniCheck2 = FCCheck2.Checked
        App.OmezeniSelf2 = FCSelf2.Checked
        App.OmezeniVerifing2 = FCVerifing2.Checked
        NodeSelectRecipeMenu(True, False)
    End Sub

#End Region

#Region " Grid events "

    Private Sub FGrid_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FGrid.SelectionChanged, FGrid2.SelectionChanged
        ' The preview follows the selection after a short pause (FTView), not on every row passed.
        If NoAutoChangePreview Then Exit Sub
        ' Turning the timer off and on restarts its interval, so scrolling through rows keeps
        ' pushing the tick back. FTView_Tick runs only after the selection has stayed put for a
        ' full interval.
        FTView.Enabled = False
        FTView.Enabled = True
    End Sub

    Private Sub FTView_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTView.Tick
        ' The timer is stopped first, so each pause shows the detail once.
        FTView.Enabled = False
        mShowRecipeDetail()
    End Sub

    Private Sub FGrid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FGrid.KeyDown, FGrid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops the grid from also handling Enter by moving to the next row.
            e.SuppressKeyPress = True
            mShowFull(sender Is FGrid2)
        ElseIf e.KeyCode = Keys.Delete Then
            ' Delete goes to the menu delete or the recipe delete, depending on which grid had the
            ' key.
            If sender Is FGrid2 Then RunDeleteMenu() Else mDeleteRecipes()
        End If
    End Sub

    Private Sub FGrid_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FGrid.MouseDoubleClick, FGrid2.MouseDoubleClick
        ' HitTest gives row index -1 over headers and empty space, so a double-click there opens
        ' nothing.
        If CType(sender, DataGridView).HitTest(e.X, e.Y).RowIndex >= 0 Then mShowFull(sender Is FGrid2)
    End Sub

    Private Sub FGrid2_CellContextMenuStripNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles FGrid2.CellContextMenuStripNeeded
        ' Menu twin of FGrid_CellContextMenuStripNeeded.
        If e.RowIndex < 0 Then Exit Sub
        Try
            ' The ID column is looked up by name, not by position. An empty ID disables the whole
            ' context menu, and errors are written to the log instead of being raised.
            Dim mID As String = Convert.ToString(FGrid2.Item(GetIndexColumn(FGrid2, "ID"), e.RowIndex).Value)
            ContextMenuStripGridMenu.Enabled = (mID <> "")
            ' The check mark is read from DININGMENU for this row, and ToolStripMenuItem10_Click
            ' reads it again before it toggles the value.
            If mID <> "" Then ToolStripMenuItem10.Checked = (mSQLParam("SELECT RFAVOURITE FROM DININGMENU WHERE rID = @p", mID) = "1")
            FGrid2.Item(GetIndexColumn(FGrid2, "MARK"), e.RowIndex).Selected = True
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub FGrid2_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGrid2.CellValueChanged
        If NoShowSelectInformation Then Exit Sub
        ' Counts the MARK cells whose value converts to "True". Four rows with two checked add a
        ' count of 2 in brackets after the ShowCountRecords text.
        Dim mSelectCount As Integer = 0
        Dim mColIndex As Integer = GetIndexColumn(FGrid2, "MARK")
        For Each mRow As DataGridViewRow In FGrid2.Rows
            If Convert.ToString(mRow.Cells(mColIndex).Value) = "True" Then mSelectCount += 1
        Next
        FTInfo.Text = ShowCountRecords(True)
        If mSelectCount > 0 Then FTInfo.Text &= " (" & LCase(Lng("MAI00112")) & ": " & mSelectCount & ")"
        ' The flag keeps the commit of the edited cell from coming back here.
        NoShowSelectInformation = True
        FGrid2.EndEdit()
        NoShowSelectInformation = False
    End Sub

    Private Sub FGrid2_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles FGrid2.ColumnWidthChanged
        ' Menu twin of FGrid_ColumnWidthChanged: widths in percent of the grid width.
        If App.AppRedyUserAction And GridMenuCollumn IsNot Nothing Then
            ' Widths are stored as percent of the grid width, rounded to five places. A 150-pixel
            ' column in a 600-pixel grid gives 150 / 6 = 25. The loop stops at the shorter of the
            ' grid's columns and the list. Resizes made by LoadWidthGridMenu run with
            ' AppRedyUserAction False, so they are not stored.
            For mI As Integer = 0 To Math.Min(FGrid2.ColumnCount - 1, UBound(GridMenuCollumn))
                GridMenuCollumn(mI).mWidth = Math.Round((FGrid2.Columns(mI).Width / (FGrid2.Width / 100)), 5)
            Next
        End If
    End Sub

    Private Sub FQuickSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FQuickSearch.TextChanged
        ' Moves to the first recipe whose name starts with the text; pink when there is none.
        FQuickSearch.BackColor = SystemColors.HighlightText
        If FQuickSearch.Text = "" Then Exit Sub
        For mI As Integer = 0 To FGrid.RowCount - 1
            If LCase(Convert.ToString(FGrid.Item(2, mI).Value)).StartsWith(LCase(FQuickSearch.Text)) Then
                FGrid.CurrentCell = FGrid.Item(2, mI)
                Exit Sub
            End If
        Next
        FQuickSearch.BackColor = Color.FromArgb(255, 227, 227)
    End Sub

    Private Sub FQuickSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FQuickSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the grid, which raises FQuickSearch_Leave and clears the text.
            ' The current cell stays where the search put it.
            e.SuppressKeyPress = True
            FGrid.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape clears the text, and the TextChanged handler then returns at once, so the
            ' current row stays.
            FQuickSearch.Text = ""
        End If
    End Sub

    Private Sub FQuickSearch_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FQuickSearch.Leave
        ' Leaving the box always clears it, so each quick search starts from empty text.
        FQuickSearch.Text = ""
    End Sub

#End Region

#Region " Toolbars "

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        mNewRecipe()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, ToolStripButton29.Click
        ' ToolStripButton29 passes isMenu True and shows the current menu. ToolStripButton1 shows
        ' the current recipe.
        mShowFull(sender Is ToolStripButton29)
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        mAddToShoppingList(GetSelectGridRow(FGrid))
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        mAddToCallendar(GetSelectGridRow(FGrid))
    End Sub

    Private Sub ToolStripButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton25.Click
        ' Joined IDs such as "3,7" go to FSelectRecipesID. A single empty ID joins to "" and stops
        ' here.
        Dim mIDs As String = Join(GetSelectGridRow(FGrid), ",")
        If mIDs = "" Then Exit Sub
        ' FAddNewEditMenu sets FEditMenu.FID only on OK ("" new menu, or the chosen menu), so the
        ' "-" left in place means it was closed without a choice.
        FEditMenu.FID.Text = "-"
        FAddNewEditMenu.ShowDialog(Me)
        If FEditMenu.FID.Text <> "-" Then
            FEditMenu.FSelectRecipesID.Text = mIDs
            If FEditMenu.ShowDialog(Me) = DialogResult.OK Then NodeSelectRecipeMenu(True, False)
        End If
    End Sub

    Private Sub ToolStripButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click, ToolStripButton32.Click
        ' ToolStripButton32 prints the marked menus, and ToolStripButton22 prints the marked
        ' recipes.
        mPrint(sender Is ToolStripButton32)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        mNewMenu()
        ' FEditMenu.DialogResult is read after mNewMenu returns, so the grid reloads only when the
        ' editor last closed with OK.
        If FEditMenu.DialogResult = DialogResult.OK Then NodeSelectRecipeMenu(True, False)
    End Sub

    Private Sub ToolStripButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton30.Click
        ' The marked menus are expanded into their recipes, in list order, before they are added
        ' to the shopping list.
        mAddToShoppingList(mMenuRecipeIds())
    End Sub

    Private Sub ToolStripButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton31.Click
        ' The same menu-to-recipe expansion as for the shopping list, here passed to the calendar
        ' dialog.
        mAddToCallendar(mMenuRecipeIds())
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Adds the current address to the WWW favourites (table WWW).
        If Trim(FButtonWww_Address.Text) = "" Or FButtonWww_Address.Items.Contains(FButtonWww_Address.Text) Then Exit Sub
        ' The new rid is one above the highest, or 1 for an empty table: a maximum of 5 gives 6.
        mSQLParam("INSERT INTO WWW (rid, rWWW) VALUES ((SELECT COALESCE(MAX(rid), 0) + 1 FROM WWW), @p)", FButtonWww_Address.Text)
        ' Reloading the list makes the new address appear in it, so the Contains check above finds
        ' it next time.
        LoadingFavouritMenu(FButtonWww_Address)
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        ' Both sides are trimmed, so an entry stored with trailing spaces still matches. Every row
        ' with that address is removed, duplicates included.
        mSQLParam("DELETE FROM WWW WHERE TRIM(rWWW) = @p", Trim(FButtonWww_Address.Text))
        LoadingFavouritMenu(FButtonWww_Address)
    End Sub

    Private Sub FButtonWww_Address_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FButtonWww_Address.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            mNavigateDocument(FButtonWww_Address.Text)
        End If
    End Sub

    Private Sub FButtonWww_Address_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FButtonWww_Address.SelectedIndexChanged
        ' Setting the address text in FHtmlWww_Navigated can select the same favourite again.
        If FButtonWww_Address.SelectedIndex = -1 Then Exit Sub
        ' The URL comparison avoids loading the current page again. OrElse keeps Url.ToString from
        ' being read when no page has loaded yet.
        If FHtmlWww.Url Is Nothing OrElse FHtmlWww.Url.ToString <> FButtonWww_Address.SelectedItem.ToString Then mNavigateDocument(FButtonWww_Address.SelectedItem.ToString)
    End Sub

    Private Sub FHtmlWww_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles FHtmlWww.Navigated
        ' The address box follows the page; SetParameters stores it as eLastWww.
        If e.Url.Scheme <> "about" Then FButtonWww_Address.Text = e.Url.ToString
    End Sub

    Private Sub FHtmlWww_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles FHtmlWww.DocumentCompleted
        ' The back and forward buttons are enabled from the browser history after each finished
        ' page.
        ToolStripButton8.Enabled = FHtmlWww.CanGoBack
        ToolStripButton9.Enabled = FHtmlWww.CanGoForward
    End Sub

    Private Sub FHtmlMenu_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles FHtmlMenu.DocumentCompleted
        ' The record count in FTInfo is refreshed each time the menu page finishes loading.
        FTInfo.Text = ShowCountRecords(True)
    End Sub

    Private Sub FHtmlTips_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles FHtmlTips.Navigating
        ' eGetTips links each tip as "elbeviosite:TipId=<rID>" (18 characters); an empty ID is the list.
        If LCase(Strings.Left(e.Url.AbsoluteUri, 18)) = "elbeviosite:tipid=" Then
            e.Cancel = True
            ' Mid from position 19 takes everything after the 18-character prefix.
            ' "elbeviosite:TipId=12" passes "12", and "elbeviosite:TipId=" passes "".
            FHtmlTips.DocumentText = eGetTips(Mid(e.Url.AbsoluteUri, 19))
        End If
    End Sub

    Private Sub UdrzbaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UdrzbaToolStripMenuItem.Click
        FOptimalizeDB.ShowDialog(Me)
    End Sub

    Private Sub ZalohaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZalohaToolStripMenuItem.Click
        ' Under Mono the clicked menu leaves the screen and lets go of the pointer only when messages
        ' are processed, and none are while this waits for ixteNia.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Application.DoEvents()
        ' ixteNia.exe offers backup and restore of the database when it is current; the connection
        ' is closed so the file is free, and the next query opens it again.
        CloseSQLConnection()
        mRunFileAndWait(Main.App.Path & "\ixteNia.exe")
    End Sub

#End Region

End Class
