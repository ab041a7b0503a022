Imports System.IO

''' <summary>
''' Shopping lists, calendar, print export, settings, database maintenance, backup and restore,
''' statistics and BMI: each through the handler or function the program itself calls.
''' </summary>
Public Class ToolsTests

    ''' <summary>A recipe with two ingredients and one title row (which is no ingredient).</summary>
    Private Sub AddRecipe(mID As String, mName As String)
        ' The ingredient IDs are built from mID as mID-T, mID-1 and mID-2, and the shopping-list
        ' test expects R1-1 back as rIngredient_ID. rList sets the order, and the title row has
        ' quantity 0, an empty unit and rIsTitle = 1.
        Exec("INSERT INTO Recipe (rID, rName, rBodyCount, rUnit, rIsErrorRecipe) VALUES ('" & mID & "', '" & mName & "', 4, 'porce', 0)")
        Exec("INSERT INTO Ingredients (rID, rRecipe_ID, rList, rCaption, rQuantity, rUnit, rIsTitle) VALUES ('" & mID & "-T', '" & mID & "', 1, 'Těsto', 0, '', 1)")
        Exec("INSERT INTO Ingredients (rID, rRecipe_ID, rList, rCaption, rQuantity, rUnit, rIsTitle) VALUES ('" & mID & "-1', '" & mID & "', 2, 'mouka', 250, 'g', 0)")
        Exec("INSERT INTO Ingredients (rID, rRecipe_ID, rList, rCaption, rQuantity, rUnit, rIsTitle) VALUES ('" & mID & "-2', '" & mID & "', 3, 'mléko', 0.5, 'l', 0)")
    End Sub

    ''' <summary>
    ''' Every setup statement must return "OK". A failing insert therefore stops the test at the
    ''' insert, instead of surfacing later as a confusing assertion about missing rows.
    ''' </summary>
    Private Sub Exec(mSql As String)
        Assert.Equal("OK", elbeVio.AuxiliaryFunction.ExecuteSQL(mSql, False))
    End Sub

    ''' <summary>
    ''' Runs mAction on the next modal form of that type once its ShowDialog loop runs, outside
    ''' TestEnv's timer tick, so that the message boxes it opens are answered too. A failing action
    ''' closes the form and leaves its error in TestEnv.Messages.
    ''' </summary>
    Private Sub OnDialog(mType As String, mAction As Action(Of Form))
        ' BeginInvoke queues the action onto the form's message loop, so it runs only after
        ' ShowDialog has started pumping. A message box opened by the action then has a running
        ' loop to be answered in. Closing the form on an exception lets ShowDialog return, so the
        ' test does not hang.
        TestEnv.DialogActions(mType) = Sub(f) f.BeginInvoke(Sub()
                                                             Try
                                                                 mAction(f)
                                                             Catch ex As Exception
                                                                 TestEnv.Messages.Add(ex.ToString())
                                                                 f.Close()
                                                             End Try
                                                         End Sub)
    End Sub

    ''' <summary>
    ''' Answers the next file dialog (Mono's CommonDialog.DialogForm) as a user does: types mFile
    ''' into its name box and presses its Save/Open button; mExt picks the filter entry "*.mExt".
    ''' </summary>
    Private Sub AnswerFileDialog(mFile As String, Optional mExt As String = "")
        ' The action must be registered before the code under test opens the dialog, because the
        ' dialog is modal and blocks the caller until it closes.
        TestEnv.DialogActions("DialogForm") = Sub(f)
                                                  Dim mFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                                  ' The private field "owner" of the dialog form holds
                                                  ' the FileDialog that created it, which is where the
                                                  ' filter and file name controls live.
                                                  Dim mDialog = CType(f.GetType().GetField("owner", mFlags).GetValue(f), FileDialog)
                                                  ' The Filter splits into description/pattern pairs,
                                                  ' so a pattern at array index i maps to the 1-based
                                                  ' FilterIndex i \ 2 + 1. For example, index 3 gives
                                                  ' 2. A pattern that is not found gives -1 \ 2 + 1 =
                                                  ' 1, the first entry, because VB's \ truncates
                                                  ' toward zero.
                                                  If mExt <> "" Then mDialog.FilterIndex = Array.IndexOf(mDialog.Filter.Split("|"c), "*." & mExt) \ 2 + 1
                                                  ' The field is read through GetType(FileDialog), not
                                                  ' the runtime type, because reflection on a derived
                                                  ' type does not return private fields declared in a
                                                  ' base class.
                                                  CType(GetType(FileDialog).GetField("fileNameComboBox", mFlags).GetValue(mDialog), ComboBox).Text = mFile
                                                  ' Pressing the accept button takes the same path as
                                                  ' a user's click on Save or Open, so the dialog's
                                                  ' own checks and result handling run.
                                                  CType(f.AcceptButton, Button).PerformClick()
                                              End Sub
    End Sub

    ''' <summary>Answers the next InputBox (a plain Form under Mono) with mText.</summary>
    Private Sub AnswerInputBox(mText As String)
        ' The first TextBox of the form receives the answer. Setting DialogResult on a modal form
        ' closes it, so no button needs to be clicked.
        TestEnv.DialogActions("Form") = Sub(f)
                                            f.Controls.OfType(Of TextBox).First().Text = mText
                                            f.DialogResult = DialogResult.OK
                                        End Sub
    End Sub

    <Fact>
    Public Sub RecipeIngredientsGoToANewShoppingList()
        ' StartProgram is called first in every test and returns the data directory, which the
        ' print and localization tests use for output paths.
        TestEnv.StartProgram()
        AddRecipe("R1", "Palačinky")
        ' The answer to FAddShoppingList is registered before mAddRecipesToShoppingList, because
        ' that call shows the dialog modally.
        OnDialog("FAddShoppingList", Sub(f)
                                         Dim mForm = CType(f, elbeVio.FAddShoppingList)
                                         mForm.Text_name.Text = "Víkend"
                                         mForm.Button_insert.PerformClick()
                                     End Sub)
        elbeVio.GlobalProcedurs.mAddRecipesToShoppingList({"R1"})
        ' Any exception inside a dialog action is added to Messages, so an empty list also shows
        ' that the dialog code ran without error.
        Assert.Empty(TestEnv.Messages)

        ' TestEnv.Sql returns "" when no row matches, which is why the NotEqual below proves that
        ' the named list exists.
        Dim mList As String = TestEnv.Sql("SELECT rID FROM ShoppingList WHERE rName = 'Víkend'")
        Assert.NotEqual("", mList)
        ' The expanded array is indexed (column, row), in the order of the SELECT: 0 rOrder, 1
        ' rQuantity, 2 rUnit, 3 rCaption, 4 rRecipe_ID, 5 rIngredient_ID. The list ID is numeric,
        ' so it is concatenated without quotes.
        Dim mRows(,) As String = ixteNia.Firebird.SelectSQLArrayExpanded("SELECT rOrder, rQuantity, rUnit, rCaption, rRecipe_ID, rIngredient_ID FROM ShoppingListRows WHERE rParent_ID = " & mList & " ORDER BY rOrder")
        ' The title row is left out; the rows keep the recipe order and point at the recipe and
        ' the ingredient.
        Assert.Equal(1, UBound(mRows, 2))
        ' The rows are numbered 1 and 2, not 2 and 3 as the ingredients' rList values are, so the
        ' title row neither becomes a row nor takes up an order number.
        Assert.Equal({"1", "mouka", "g", "R1", "R1-1"}, {mRows(0, 0), mRows(3, 0), mRows(2, 0), mRows(4, 0), mRows(5, 0)})
        ' The quantity is compared as a Double, so the check does not depend on how Firebird
        ' formats the number as text.
        Assert.Equal(250, CDbl(mRows(1, 0)))
        Assert.Equal({"2", "mléko", "R1", "R1-2"}, {mRows(0, 1), mRows(3, 1), mRows(4, 1), mRows(5, 1)})

        ' The same recipe again: the duplicate warning answered No adds nothing.
        TestEnv.Answers.Enqueue(DialogResult.No)
        OnDialog("FAddShoppingList", Sub(f)
                                         Dim mForm = CType(f, elbeVio.FAddShoppingList)
                                         mForm.Text_name.Text = "Víkend"
                                         mForm.Button_insert.PerformClick()
                                         ' Cancel follows Insert, so the dialog is closed even if
                                         ' the refused insert leaves it open.
                                         mForm.Button_Cancel.PerformClick()
                                     End Sub)
        elbeVio.GlobalProcedurs.mAddRecipesToShoppingList({"R1"})
        Assert.Single(TestEnv.Messages)
        ' The count is still 2, the same as after the first run, so answering No added no rows.
        Assert.Equal("2", TestEnv.Sql("SELECT count(*) FROM ShoppingListRows"))
    End Sub

    <Fact>
    Public Sub ShoppingListsAreCreatedRenamedAndDeleted()
        TestEnv.StartProgram()
        ' My.Forms gives the default instance, which is the one the program's own code reaches.
        ' Show runs Load without blocking the test.
        Dim mForm As elbeVio.FShoppingList = elbeVio.My.MyProject.Forms.FShoppingList
        mForm.Show()
        ' The Finally block closes the default instance even when an assertion fails, so later
        ' tests do not find it still open.
        Try
            ' The first opening makes the default list.
            Assert.Equal("1", TestEnv.Sql("SELECT count(*) FROM ShoppingList"))

            ' The answer is registered before the menu click, because InputBox blocks until it is
            ' answered.
            AnswerInputBox("Týden")
            mForm.menu_new.PerformClick()
            Assert.Equal("Týden", mForm.Text_name.Text)
            Assert.NotEqual("", TestEnv.Sql("SELECT rID FROM ShoppingList WHERE rName = 'Týden'"))

            AnswerInputBox("Sobota")
            mForm.menu_rename.PerformClick()
            ' The old name is gone, so renaming changes the existing row rather than adding a
            ' copy.
            Assert.Equal("", TestEnv.Sql("SELECT rID FROM ShoppingList WHERE rName = 'Týden'"))
            Dim mID As String = TestEnv.Sql("SELECT rID FROM ShoppingList WHERE rName = 'Sobota'")
            Assert.NotEqual("", mID)

            ' Renaming to a name in use is refused.
            Dim mDefault As String = TestEnv.Sql("SELECT rName FROM ShoppingList WHERE rID = 0")
            AnswerInputBox(mDefault)
            mForm.menu_rename.PerformClick()
            ' The one message is the refusal. The Sobota row keeping its ID confirms that nothing
            ' was renamed.
            Assert.Single(TestEnv.Messages)
            Assert.Equal(mID, TestEnv.Sql("SELECT rID FROM ShoppingList WHERE rName = 'Sobota'"))

            ' A row is added to the list so that the deletion can also be checked against that
            ' list's items.
            Exec("INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rCaption) VALUES (1, " & mID & ", 1, 'chléb')")
            ' The list is chosen by setting the name box, which is what the delete menu acts on.
            mForm.Text_name.Text = "Sobota"
            mForm.menu_delete.PerformClick()
            Assert.Equal("", TestEnv.Sql("SELECT rID FROM ShoppingList WHERE rName = 'Sobota'"))
            ' No rows remain anywhere, so the list's items were deleted together with the list.
            Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM ShoppingListRows"))

            ' A copy is shown under its own name, though another name sorts first.
            AnswerInputBox("Zbytek")
            mForm.menu_copy.PerformClick()
            Assert.Equal("Zbytek", mForm.Text_name.Text)
        Finally
            mForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ShoppingListItemsAreAddedMovedMergedAndDeleted()
        TestEnv.StartProgram()
        ' The list is inserted directly, with explicit rID 1 and one row (200 g of mouka), before
        ' the form opens and loads it.
        Exec("INSERT INTO ShoppingList (rID, rName) VALUES (1, 'Nákup')")
        Exec("INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rQuantity, rUnit, rCaption) VALUES (1, 1, 1, 200, 'g', 'mouka')")
        Dim mForm As elbeVio.FShoppingList = elbeVio.My.MyProject.Forms.FShoppingList
        mForm.Show()
        Try
            Dim mGrid As DataGridView = mForm.FGridIngredients
            ' A new row filled through FEditIngredient is stored when its cell is validated (Mono's
            ' grid validates in CommitEdit).
            For Each mItem As String() In {New String() {"1", "l", "mléko"}, New String() {"300", "G", "Mouka"}}
                mForm.ToolBar_New.PerformClick()
                ' The new row is the last one, and column 3 is made current so that ToolBar_Edit
                ' edits that row.
                mGrid.CurrentCell = mGrid.Item(3, mGrid.RowCount - 1)
                ' Each pass registers its own action, because ToolBar_Edit opens FEditIngredient
                ' modally once per item.
                OnDialog("FEditIngredient", Sub(f)
                                                Dim mEdit = CType(f, elbeVio.FEditIngredient)
                                                mEdit.Text_Quantity.Text = mItem(0)
                                                mEdit.Text_Unit.Text = mItem(1)
                                                mEdit.Text_Caption.Text = mItem(2)
                                                mEdit.OK_Button.PerformClick()
                                            End Sub)
                mForm.ToolBar_Edit.PerformClick()
                ' The store happens in cell validation, which this grid runs inside CommitEdit.
                ' Without the commit, nothing is written.
                mGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Next
            Assert.Equal("mouka,mléko,Mouka", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rCaption FROM ShoppingListRows ORDER BY rOrder")))

            ' Down moves the first row below the second, in the database too.
            mGrid.CurrentCell = mGrid.Item(3, 0)
            mForm.ToolBar_Down.PerformClick()
            Assert.Equal("mléko,mouka,Mouka", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rCaption FROM ShoppingListRows ORDER BY rOrder")))

            ' Merge adds up the same unit and caption, ignoring case.
            mForm.Button_Merge.PerformClick()
            Assert.Equal("mléko,mouka", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rCaption FROM ShoppingListRows ORDER BY rOrder")))
            Assert.Equal(500, CDbl(TestEnv.Sql("SELECT rQuantity FROM ShoppingListRows WHERE rCaption = 'mouka'")))

            ' After the merge, row 0 is mléko, so deleting it leaves only mouka.
            mGrid.CurrentCell = mGrid.Item(3, 0)
            mForm.ToolBar_Delete.PerformClick()
            Assert.Equal("mouka", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rCaption FROM ShoppingListRows ORDER BY rOrder")))
            ' The grid row count confirms that the view dropped the row as well as the database.
            Assert.Equal(1, mGrid.RowCount)
        Finally
            mForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ShoppingListsMadeOneAfterAnotherKeepTheirOwnIDsAndRows()
        TestEnv.StartProgram()
        AddRecipe("R1", "Palačinky")
        Dim mForm As elbeVio.FShoppingList = elbeVio.My.MyProject.Forms.FShoppingList
        ' The default list (rID 0), then one from "Přidat do nákupního seznamu", then its copy.
        mForm.Show()
        Try
            OnDialog("FAddShoppingList", Sub(f)
                                             Dim mAdd = CType(f, elbeVio.FAddShoppingList)
                                             mAdd.Text_name.Text = "Víkend"
                                             mAdd.Button_insert.PerformClick()
                                         End Sub)
            elbeVio.GlobalProcedurs.mAddRecipesToShoppingList({"R1"})
            ' The list "Víkend" was made outside the form, so the name list is reloaded before
            ' that name can be chosen.
            mForm.LoadNamesShoppingLists()
            mForm.Text_name.Text = "Víkend"
            AnswerInputBox("Neděle")
            mForm.menu_copy.PerformClick()
            ' The count is taken over DISTINCT rID, so the three lists (default, Víkend and its
            ' copy Neděle) must each have a different ID.
            Assert.Equal("3", TestEnv.Sql("SELECT count(DISTINCT rID) FROM ShoppingList"))

            ' Deleting the source list leaves the copy its own rows.
            mForm.Text_name.Text = "Víkend"
            mForm.menu_delete.PerformClick()
            ' The copy's rows, queried through its own name, still exist after the source list is
            ' deleted.
            Assert.Equal("mouka,mléko", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT A.rCaption FROM ShoppingListRows A JOIN ShoppingList B ON B.rID = A.rParent_ID WHERE B.rName = 'Neděle' ORDER BY A.rOrder")))
        Finally
            mForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TwoMovesTakeAnItemTwoPlaces()
        TestEnv.StartProgram()
        Exec("INSERT INTO ShoppingList (rID, rName) VALUES (1, 'Nákup')")
        Exec("INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rCaption) VALUES (1, 1, 1, 'mouka')")
        Exec("INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rCaption) VALUES (2, 1, 2, 'mléko')")
        Exec("INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rCaption) VALUES (3, 1, 3, 'vejce')")
        Dim mForm As elbeVio.FShoppingList = elbeVio.My.MyProject.Forms.FShoppingList
        mForm.Show()
        Try
            ' Row 2 is vejce. The current row follows the moved item, so the second Up moves the
            ' same item again.
            mForm.FGridIngredients.CurrentCell = mForm.FGridIngredients.Item(3, 2)
            mForm.ToolBar_Up.PerformClick()
            mForm.ToolBar_Up.PerformClick()
            Assert.Equal("vejce,mouka,mléko", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rCaption FROM ShoppingListRows ORDER BY rOrder")))
            mForm.ToolBar_Down.PerformClick()
            mForm.ToolBar_Down.PerformClick()
            ' Two Downs undo the two Ups exactly and restore the inserted order.
            Assert.Equal("mouka,mléko,vejce", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rCaption FROM ShoppingListRows ORDER BY rOrder")))
        Finally
            mForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ItemTypedIntoTheGridIsStoredAsTyped()
        TestEnv.StartProgram()
        Exec("INSERT INTO ShoppingList (rID, rName) VALUES (1, 'Nákup')")
        Dim mForm As elbeVio.FShoppingList = elbeVio.My.MyProject.Forms.FShoppingList
        mForm.Show()
        Try
            Dim mGrid As DataGridView = mForm.FGridIngredients
            mForm.ToolBar_New.PerformClick()
            ' Columns 3, 4 and 5 hold quantity, unit and caption, so mCell - 3 picks the matching
            ' typed value.
            For Each mCell As Integer In {3, 4, 5}
                mGrid.CurrentCell = mGrid.Item(mCell, mGrid.RowCount - 1)
                ' BeginEdit(True) selects the cell's text, so setting the editing control's text
                ' replaces it fully. EndEdit then commits it as typing would.
                mGrid.BeginEdit(True)
                mGrid.EditingControl.Text = {"2", "kg", "mouka"}(mCell - 3)
                mGrid.EndEdit()
            Next
            ' Firebird's || operator joins unit and caption, checking both with one query. The row
            ' is found by its quantity of 2.
            Assert.Equal("kg mouka", TestEnv.Sql("SELECT rUnit || ' ' || rCaption FROM ShoppingListRows WHERE rQuantity = 2"))
        Finally
            mForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RecipeIsPlannedShownMovedAndRemovedInTheCalendar()
        TestEnv.StartProgram()
        AddRecipe("R1", "Guláš")
        AddRecipe("R2", "Knedlíky")
        ' A fixed day keeps the weekday check in the week view stable between runs.
        Dim mDay As Date = New Date(2030, 5, 14)
        ' R1 comes twice, so the third round hits the duplicate check for the same recipe on the
        ' same meal.
        For Each mID As String In {"R1", "R2", "R1"}
            ' SelectedIds is set before each ShowDialog, so each round plans the recipe named for
            ' it.
            elbeVio.Main.SelectedIds = {mID}
            OnDialog("FAddCallendar", Sub(f)
                                          Dim mAdd = CType(f, elbeVio.FAddCallendar)
                                          mAdd.Date_Datum.Value = mDay
                                          ' The lunch choice stored here is queried below as rDish
                                          ' = 1.
                                          mAdd.RadioButton_Obed.Checked = True
                                          mAdd.OK_Button.PerformClick()
                                      End Sub)
            ' The default instance is shown modally, and the registered action answers it inside
            ' its own message loop.
            elbeVio.My.MyProject.Forms.FAddCallendar.ShowDialog()
        Next
        ' Setting the default instance to Nothing discards the used dialog, so later code gets a
        ' fresh one.
        elbeVio.My.MyProject.Forms.FAddCallendar = Nothing
        ' The third one is the same recipe on the same meal: refused with a warning.
        Assert.Single(TestEnv.Messages)
        ' Dates are stored as the integer from eDateToInteger, so the query uses the same
        ' conversion.
        Assert.Equal("R1,R2", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rParentID FROM Callendar WHERE rDish = 1 AND rDate = " & elbeVio.Functions.eDateToInteger(mDay) & " ORDER BY rOrder")))

        Dim mForm As elbeVio.FCallendar = elbeVio.My.MyProject.Forms.FCallendar
        mForm.Show()
        Try
            ' Picking the day makes the day lists show that day's planned recipe names in rOrder
            ' order.
            mForm.MonthCalendar1.SetDate(mDay)
            Assert.Equal({"Guláš", "Knedlíky"}, mForm.List_Obed.Items.Cast(Of String).ToArray())
            Assert.Empty(mForm.List_snidane.Items)

            mForm.List_Obed.SelectedIndex = 1
            ' With index 1 (Knedlíky) selected, ToolStripButton6 swaps it with the entry above it,
            ' both in the list and in rOrder.
            mForm.ToolStripButton6.PerformClick()
            Assert.Equal({"Knedlíky", "Guláš"}, mForm.List_Obed.Items.Cast(Of String).ToArray())
            Assert.Equal("R2,R1", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rParentID FROM Callendar ORDER BY rOrder")))

            mForm.List_Obed.SelectedIndex = 0
            ' With index 0 (Knedlíky) selected, ToolStripButton10 removes that single entry,
            ' leaving R1.
            mForm.ToolStripButton10.PerformClick()
            Assert.Equal({"Guláš"}, mForm.List_Obed.Items.Cast(Of String).ToArray())
            Assert.Equal("R1", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT rParentID FROM Callendar")))

            ' The week view deletes the whole meal of a day (14 May 2030 is a Tuesday).
            mForm.TabControl1.SelectedIndex = 1
            Assert.Single(mForm.List_Ut.Items)
            mForm.List_Ut.SelectedIndex = 0
            ' Button4 removes everything planned for that meal of the day, which here empties the
            ' table.
            mForm.Button4.PerformClick()
            Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM Callendar"))
        Finally
            mForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PrintSavesTheRecipeToAFileThroughTheExportTemplate()
        Dim mData As String = TestEnv.StartProgram()
        AddRecipe("R1", "Bramboraky")
        Dim mFile As String = Path.Combine(mData, "export.txt")
        ' FPrint is answered first with Button3 and then closed. The file dialog answer must
        ' already be registered, since both dialogs open during the same PrintRecipeMenu call.
        OnDialog("FPrint", Sub(f)
                               CType(f, elbeVio.FPrint).Button3.PerformClick()
                               f.Close()
                           End Sub)
        AnswerFileDialog(mFile, "txt")
        elbeVio.GlobalProcedurs.PrintRecipeMenu("R1")

        Assert.True(File.Exists(mFile))
        ' The export is read as windows-1250 so that the Czech letters in the captions compare
        ' correctly.
        Dim mText As String = File.ReadAllText(mFile, Text.Encoding.GetEncoding("windows-1250"))
        Assert.Contains("Bramboraky", mText)
        Assert.Contains("mouka", mText)
        ' No "<EK_" text remains, so every template tag was replaced.
        Assert.DoesNotContain("<EK_", mText)
    End Sub

    <Fact>
    Public Sub PrintSavesAMenuStartingWithItsNameAndNote()
        Dim mData As String = TestEnv.StartProgram()
        AddRecipe("R1", "Bramboraky")
        ' The menu has a note and one row pointing at R1. That link is how the recipe name reaches
        ' the menu printout.
        Exec("INSERT INTO DiningMenu (rID, rName, rNote) VALUES ('M1', 'Nedělní oběd', 'pro čtyři')")
        Exec("INSERT INTO DiningMenuRows (rID, rParent_ID, rList, rRecipe_ID) VALUES ('X1', 'M1', 1, 'R1')")
        ' Both export formats are checked with the same expectations.
        For Each mExt As String In {"htm", "txt"}
            Dim mFile As String = Path.Combine(mData, "menu." & mExt)
            OnDialog("FPrint", Sub(f)
                                   CType(f, elbeVio.FPrint).Button3.PerformClick()
                                   f.Close()
                               End Sub)
            AnswerFileDialog(mFile, mExt)
            ' The call is given the menu ID M1 together with True.
            elbeVio.GlobalProcedurs.PrintRecipeMenu("M1", True)
            ' Past the page head, without tags: the menu's name, its note, then its recipe.
            Dim mText As String = Text.RegularExpressions.Regex.Replace(File.ReadAllText(mFile, Text.Encoding.GetEncoding("windows-1250")), "(?s)^.*<body>|<[^>]*>", "")
            ' The pattern allows any whitespace and an optional line of "=" between the items, but
            ' their order is fixed: name, then note, then recipe.
            Assert.Matches("^\s*Nedělní oběd\s+pro čtyři\s+=*\s*Bramboraky", mText)
        Next
    End Sub

    <Fact>
    Public Sub SettingsOkStoresTheSettingsAndAUserFieldIsAdded()
        TestEnv.StartProgram()
        Dim mForm As elbeVio.FSettings = elbeVio.My.MyProject.Forms.FSettings
        ' The last country of the list, by its ID.
        elbeVio.Main.App.DefaultCountry = "16"
        mForm.Show()
        Try
            ' Load runs to its end (the template preview picture loads on this system).
            Assert.Equal(elbeVio.Main.App.PathApplicationData, mForm.FDataPath.Text)
            ' A user field of the first pack, through FEditField.
            OnDialog("FEditField", Sub(f)
                                       Dim mEdit = CType(f, elbeVio.FEditField)
                                       mEdit.Text_Name.Text = "Sezóna"
                                       mEdit.OK_Button.PerformClick()
                                   End Sub)
            ' The user-fields page first, as the settings tree opens it.
            Dim mPage As Control = mForm.Button1
            Do Until TypeOf mPage Is TabPage
                mPage = mPage.Parent
            Loop
            CType(mPage.Parent, TabControl).SelectedTab = CType(mPage, TabPage)
            mForm.Button1.PerformClick()
            ' rUserDefItem is 1 for the first pack. The tree node below shows the form's view was
            ' refreshed as well.
            Assert.Equal("1", TestEnv.Sql("SELECT rUserDefItem FROM UserFields WHERE rName = 'Sezóna'"))
            Assert.Equal("Sezóna", mForm.TreeView_UserFields.Nodes(0).Text)

            mForm.Text_NewRecipe.Value = 14
            mForm.Text_RemindCallendar.Value = 3
            mForm.Check_ShowStartPage.Checked = False
            mForm.Text_Email.Text = "kuchar@example.cz"
            ' The values are written only through OK, which the checks after closing read back
            ' from Settings.
            mForm.OK_Button.PerformClick()
        Finally
            mForm.Close()
        End Try
        Assert.Equal("14", TestEnv.Sql("SELECT ValueN FROM Settings WHERE NameN = 'eNewRecipeDays'"))
        Assert.Equal("3", TestEnv.Sql("SELECT ValueN FROM Settings WHERE NameN = 'eRemindCallendar'"))
        Assert.Equal("0", TestEnv.Sql("SELECT ValueN FROM Settings WHERE NameN = 'eShowStartPage'"))
        Assert.Equal("kuchar@example.cz", TestEnv.Sql("SELECT ValueN FROM Settings WHERE NameN = 'eEmailAddress'"))
        ' The in-memory App setting also changes, not just the stored value.
        Assert.Equal(14, elbeVio.Main.App.NovyReceptMaxDni)
    End Sub

    <Fact>
    Public Sub CategoryMovedLeftLandsAfterItsOldParentAndOkStoresTheOrder()
        TestEnv.StartProgram()
        Dim mForm As elbeVio.FSettings = elbeVio.My.MyProject.Forms.FSettings
        mForm.Show()
        Try
            ' The root node is not a stored category. Its children are the categories with parent
            ' 0, as the stored result and the picker counts show.
            Dim mRoot As TreeNode = mForm.FTreeCategory.Nodes(0)
            ' Doprava: the 4th category under the 3rd, then the 5th under the 4th (two levels down).
            mForm.FTreeCategory.SelectedNode = mRoot.Nodes(3)
            ' ToolStripButton2 puts the selected category under its previous sibling. Once the 4th
            ' has moved, Nodes(3) is the old 5th.
            mForm.ToolStripButton2.PerformClick()
            mForm.FTreeCategory.SelectedNode = mRoot.Nodes(3)
            mForm.ToolStripButton2.PerformClick()
            mForm.ToolStripButton2.PerformClick()
            ' Doleva from two levels down, then from one level down: each lands right after its old parent.
            mForm.ToolStripButton1.PerformClick()
            mForm.FTreeCategory.SelectedNode = mRoot.Nodes(2).Nodes(0)
            mForm.ToolStripButton1.PerformClick()
            mForm.OK_Button.PerformClick()
        Finally
            mForm.Close()
        End Try
        ' Traced through the presses: 4 goes under 3, giving root 1,2,3(4),5,6,18. Then 5 goes
        ' under 3 and then under 4, giving 3(4(5)). Moving 5 left gives 3(4,5). Moving 4 left
        ' gives 1,2,3(5),4,6,18. Positions run depth first, so 5 follows 3.
        Assert.Equal("1:0,2:0,3:0,5:3,4:0,6:0,18:0", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT RID || ':' || RPARENT_ID FROM CATEGORY ORDER BY RPOSITIONS")))
        ' The category picker of the recipe editor shows the stored tree, as it loads it itself.
        Dim mPicker As TreeView = elbeVio.My.MyProject.Forms.FCategory.FTreeCategory
        ' FCategory builds its own tree from the table. Its root has six children, because 5 is
        ' nested under 3.
        Assert.Equal(1, mPicker.Nodes.Count)
        Assert.Equal(6, mPicker.Nodes(0).Nodes.Count)
    End Sub

    <Fact>
    Public Sub StartItemMovedUpTwiceGoesTwoPlacesUp()
        TestEnv.StartProgram()
        ' A third start item is added with RORDER 3, after the two already present, as the final
        ' order 3,1,2 shows.
        Exec("INSERT INTO USERQUERY (RID, RORDER, RHIDDEN, RNAME, RPICTURE, RSELECT) VALUES (3, 3, 0, 'Polévky', 'default.png', 'WHERE A.RRATING > 3')")
        Dim mForm As elbeVio.FSettings = elbeVio.My.MyProject.Forms.FSettings
        mForm.Show()
        Try
            ' Row 2 is the added item. Each ToolStripButton14 press moves it one row up, and the
            ' current row follows it.
            mForm.FGridStartItem.CurrentCell = mForm.FGridStartItem.Item(1, 2)
            mForm.ToolStripButton14.PerformClick()
            mForm.ToolStripButton14.PerformClick()
            Assert.Equal(0, mForm.FGridStartItem.CurrentRow.Index)
        Finally
            mForm.Close()
        End Try
        ' The new order is asserted after the form has closed, without any OK press.
        Assert.Equal("3,1,2", String.Join(",", ixteNia.Firebird.SelectSQLArray("SELECT RID FROM USERQUERY ORDER BY RORDER")))
    End Sub

    <Fact>
    Public Sub LocalizationIsSavedSentAndLoadedAgain()
        Dim mData As String = TestEnv.StartProgram()
        Dim mFile As String = Path.Combine(TestEnv.BinDir, "Language", "czech.lng")
        ' The shipped language file is rewritten by this test, so its bytes are kept and restored
        ' in Finally.
        Dim mOriginal As Byte() = File.ReadAllBytes(mFile)
        Try
            ' Nastavení › the button beside Jazyk opens the localize dialog on the chosen language.
            OnDialog("FLocalizeApp", Sub(f)
                                         Dim mLocalize = CType(f, elbeVio.FLocalizeApp)
                                         ' The row is found by its key in the first cell. Column 1
                                         ' is made current before the detail text is changed and
                                         ' Button1 is pressed.
                                         Dim mRow As DataGridViewRow = mLocalize.FGridLocalize.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "BMI00001")
                                         mLocalize.FGridLocalize.CurrentCell = mRow.Cells(1)
                                         mLocalize.Text_Detail.Text = "Index BMI"
                                         mLocalize.Button1.PerformClick()
                                     End Sub)
            Dim mForm As elbeVio.FSettings = elbeVio.My.MyProject.Forms.FSettings
            mForm.Show()
            ' The language is chosen by name, and Button4 opens FLocalizeApp on it.
            mForm.Combo_Language.Text = "czech"
            mForm.Button4.PerformClick()
            mForm.Close()
            ' The ACT00001 key appears on exactly one line, so rewriting the file did not
            ' duplicate any entries.
            Assert.Single(File.ReadAllLines(mFile).Where(Function(l) l.StartsWith("[ACT00001]")))
            ' A text of two lines is written back with its "#ENTER#" marker.
            Assert.Single(File.ReadAllLines(mFile).Where(Function(l) l.StartsWith("[ACT00039]") And l.Contains("uživateli. Máte možnost získat tisíce receptů.#ENTER#Tato funkčnost")))
            ' Exactly one .txt file appears in the Outbox folder under the data directory.
            Assert.Single(Directory.GetFiles(Path.Combine(mData, "Outbox"), "*.txt"))
            ' The language is reloaded from the rewritten file, and the edited and multi-line
            ' texts are read back from it.
            elbeVio.GlobalProcedurs.InitializeLanguage("czech")
            Assert.Equal("Index BMI", elbeVio.Functions.Lng("BMI00001"))
            ' When loaded, the #ENTER# marker becomes vbCrLf.
            Assert.EndsWith("receptů." & vbCrLf & "Tato funkčnost je zpoplatněna ročním předplatným.", elbeVio.Functions.Lng("ACT00039"))
        Finally
            File.WriteAllBytes(mFile, mOriginal)
        End Try
    End Sub

    <Fact>
    Public Sub MaintenanceDeletesEmptyMenusListsOldCalendarEntriesAndShrinksLargePictures()
        TestEnv.StartProgram()
        ' Calendar dates are set relative to today's integer value: one entry below it and one
        ' equal to it. Only the entry dated today is expected to survive.
        Dim mToday As Integer = elbeVio.Functions.eDateToInteger(Now)
        Exec("INSERT INTO DiningMenu (rID, rName) VALUES ('M1', 'prázdné')")
        Exec("INSERT INTO DiningMenu (rID, rName) VALUES ('M2', 'plné')")
        Exec("INSERT INTO DiningMenuRows (rID, rParent_ID, rList, rRecipe_ID) VALUES ('X1', 'M2', 1, 'R1')")
        Exec("INSERT INTO ShoppingList (rID, rName) VALUES (1, 'prázdný')")
        Exec("INSERT INTO ShoppingList (rID, rName) VALUES (2, 'plný')")
        Exec("INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rCaption) VALUES (1, 2, 1, 'chléb')")
        Exec("INSERT INTO Callendar (rID, rParentID, rDish, rOrder, rDate) VALUES (1, 'R1', 0, 1, " & (mToday - 10) & ")")
        Exec("INSERT INTO Callendar (rID, rParentID, rDish, rOrder, rDate) VALUES (2, 'R1', 0, 1, " & mToday & ")")
        ' The program's backslash picture path is converted by TestEnv.Native before being used
        ' with File and Directory.
        Dim mPicture As String = TestEnv.Native(elbeVio.Main.App.PicturesPath & "\Main\big.jpg")
        Directory.CreateDirectory(Path.GetDirectoryName(mPicture))
        ' The picture is 800 × 600, wider than the 350 limit checked below.
        Using mBitmap As New Bitmap(800, 600)
            mBitmap.Save(mPicture, Imaging.ImageFormat.Jpeg)
        End Using
        ' The recipe's main picture, a procedure picture that its steps show, and one that no recipe names.
        Exec("INSERT INTO Recipe (rID, rName, rPicture, rProcedure) VALUES ('P1', 'Palačinky', 'big.jpg', '<?xml version=""1.0"" encoding=""windows-1250""?><RP><P><T>Umíchat</T><I>k1.jpg</I></P></RP>')")
        Dim mProcedure As String = TestEnv.Native(elbeVio.Main.App.PicturesPath & "\Procedure\")
        Directory.CreateDirectory(mProcedure)
        For Each mName As String In {"k1.jpg", "sirotek.jpg"}
            File.Copy(mPicture, mProcedure & mName)
        Next

        ' The five options are ticked on a new form, and FBOK runs the maintenance. Using disposes
        ' the form afterwards.
        Using mForm As New elbeVio.FOptimalizeDB
            mForm.Show()
            mForm.CheckBox2.Checked = True
            mForm.CheckBox1.Checked = True
            mForm.CheckBox6.Checked = True
            mForm.CheckBox7.Checked = True
            mForm.CheckBox3.Checked = True
            mForm.FBOK.PerformClick()
        End Using
        ' Firebird's list() joins the remaining IDs, so a single value means every other row was
        ' deleted.
        Assert.Equal("M2", TestEnv.Sql("SELECT list(rID) FROM DiningMenu"))
        Assert.Equal("2", TestEnv.Sql("SELECT list(rID) FROM ShoppingList"))
        Assert.Equal("2", TestEnv.Sql("SELECT list(rID) FROM Callendar"))
        ' Only the picture referenced by the procedure is left in the Procedure folder.
        Assert.Equal("k1.jpg", String.Join(",", Directory.GetFiles(mProcedure).Select(Function(f) Path.GetFileName(f))))
        ' A picture over 350 pixels is written again 350 wide.
        Using mShrunk As Image = Image.FromFile(mPicture)
            ' Scaling 800 × 600 to a width of 350 gives a height of 600 × 350 / 800 = 262.5,
            ' stored as 262.
            Assert.Equal(New Size(350, 262), mShrunk.Size)
        End Using
    End Sub

    <Fact>
    Public Sub StatisticsPageIsWrittenWithTheCounts()
        TestEnv.StartProgram()
        AddRecipe("R1", "A")
        AddRecipe("R2", "B")
        AddRecipe("R3", "C")
        ' R3 is marked as an error recipe, so only R1 and R2 should be counted.
        Exec("UPDATE Recipe SET rIsErrorRecipe = 1 WHERE rID = 'R3'")
        Dim mMain As elbeVio.FMain = elbeVio.My.MyProject.Forms.FMain
        ' The menu item writes statistic.htm into the Html folder beside the binaries, and that
        ' file is then read.
        mMain.StatistikaToolStripMenuItem.PerformClick()
        Dim mText As String = File.ReadAllText(Path.Combine(TestEnv.BinDir, "Html", "statistic.htm"), Text.Encoding.GetEncoding("windows-1250"))
        ' No %s or %v placeholder followed by digits remains, so every value was filled in.
        Assert.DoesNotMatch("%[sv]\d+%", mText)
        Assert.Contains(elbeVio.Functions.Lng("STA00010"), mText)
        ' Two recipes count, the faulty one does not.
        Assert.Contains("<p>2 " & LCase(elbeVio.Functions.Lng("MAI00144")) & "</p>", mText)
    End Sub

    <Fact>
    Public Sub BmiShowsTheIndexAndTheNormalWeight()
        TestEnv.StartProgram()
        Using mForm As New elbeVio.FBMI
            mForm.Show()
            ' Gender, height and weight are set in turn, and the label text is then read.
            mForm.Text_PohlaviM.Checked = True
            mForm.Text_Vyska.Value = 180
            mForm.Text_Hmotnost.Value = 70
            ' 70 / 1.8² = 70 / 3.24 ≈ 21.60, shown as 21.6. CStr keeps the expected separator the
            ' same as the current culture's.
            Assert.Equal(CStr(21.6), mForm.Label_BMIIndex.Text)
            Assert.Equal(elbeVio.Functions.Lng("BMI00013"), mForm.Label_Riziko.Text)
            ' The range equals BMI 20 and 24.9 at 1.8 m: 20 × 3.24 = 64.8 and 24.9 × 3.24 = 80.676
            ' ≈ 80.7.
            Assert.Equal(CStr(64.8) & " - " & CStr(80.7) & " kg", mForm.Label_Vaha.Text)
            ' A zero weight shows no result.
            mForm.Text_Hmotnost.Value = 0
            ' A weight of 0 replaces the index with "....".
            Assert.Equal("....", mForm.Label_BMIIndex.Text)
        End Using
    End Sub

End Class
