Imports System.Reflection

''' <summary>
''' The recipe editor FEditRecipe: new and edited recipes through the editor's own controls, the
''' ingredient and procedure grids, ratings, tags, nutrition links and the checks of the save.
''' </summary>
Public Class RecipeEditorTests
    Implements IDisposable

    ''' <summary>
    ''' The dialogs stay as hidden default instances owned by a closed form; disposed here, and not
    ''' by the finalizer at the end of the run, where Mono fails on them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after each test of this class. Setting a My.Forms default instance
        ' to Nothing disposes that form, and the next access creates a new one.
        With elbeVio.My.MyProject.Forms
            .FAddTag = Nothing
            .FAddQuickIngredients = Nothing
            .FCategory = Nothing
            .FLinkNutrition = Nothing
            .FEditNutrition = Nothing
            .FConvertRecipe = Nothing
            .FEditPicture = Nothing
            .FEditRecipe = Nothing
        End With
    End Sub

    ''' <summary>
    ''' The program's start; FMain's category tree (LoadTreeCategory) then names the categories,
    ''' which the editor needs to show a recipe's categories again.
    ''' </summary>
    Private Sub StartProgram()
        TestEnv.StartProgram()
        elbeVio.GlobalProcedurs.ChangeTextDBCategory()
    End Sub

    ''' <summary>
    ''' A fresh default instance of the editor (the program's code calls FEditRecipe's default
    ''' instance), opened as FMain.mEditRecipe / xGlobal.mNewRecipe open it, but not modal.
    ''' </summary>
    Private Function OpenEditor(mID As String) As elbeVio.FEditRecipe
        ' Clearing the default instance makes the next access build a new editor, so nothing from
        ' an earlier opening stays in its controls.
        elbeVio.My.MyProject.Forms.FEditRecipe = Nothing
        ' For an existing ID the recipe is loaded before the editor instance is created and shown.
        ' An empty ID opens the editor for a new recipe.
        If mID <> "" Then elbeVio.GlobalProcedurs.NacteniReceptuQuick(mID)
        Dim mForm As elbeVio.FEditRecipe = elbeVio.My.MyProject.Forms.FEditRecipe
        mForm.FID.Text = mID
        ' Shown modeless, so the test keeps running on this thread and drives the controls
        ' directly.
        mForm.Show()
        Return mForm
    End Function

    ''' <summary>
    ''' What to do in a modal form of the given type when it opens. The action runs from the
    ''' dialog's own message loop, so a dialog it opens in turn is answered too; a dialog the
    ''' action leaves open is ended, so that a failing step cannot hang the test (through
    ''' DialogResult: Mono ignores Close on a dialog left disabled).
    ''' </summary>
    Private Sub OnDialog(mType As String, mAction As Action(Of Form))
        ' Each registration replaces any earlier action for that type. BeginInvoke queues the
        ' action, so it runs inside the dialog's message loop once the dialog is shown rather than
        ' before.
        TestEnv.DialogActions(mType) =
            Sub(mDialog) mDialog.BeginInvoke(New MethodInvoker(
                Sub()
                    Try
                        mAction(mDialog)
                    Finally
                        ' Setting DialogResult ends a ShowDialog that the action left open. A
                        ' dialog the action already closed is no longer visible and is left alone.
                        If mDialog.Visible Then mDialog.DialogResult = DialogResult.Cancel
                    End Try
                End Sub))
    End Sub

    ''' <summary>A click on a control that has no PerformClick (stars, links, grid cells).</summary>
    Private Sub Raise(mControl As Object, mMethod As String, mArgs As EventArgs)
        ' The protected handler is looked up on the control's runtime type and invoked with the
        ' given arguments, raising the event as user input would.
        mControl.GetType().GetMethod(mMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mControl, New Object() {mArgs})
    End Sub

    ''' <summary>Brings up the tab page that holds the control, as a person would before using it.</summary>
    Private Sub ShowTab(mForm As elbeVio.FEditRecipe, mControl As Control)
        ' Walks up the parents to the enclosing TabPage. The control must sit on a page of FTabs.
        Do Until TypeOf mControl Is TabPage
            mControl = mControl.Parent
        Loop
        mForm.FTabs.SelectedTab = CType(mControl, TabPage)
    End Sub

    ''' <summary>Fills the current ingredient row through the editor under the grid.</summary>
    Private Sub TypeIngredient(mForm As elbeVio.FEditRecipe, mQuantity As Decimal, mUnit As String, mText As String)
        ' Values go into the editor fields under the grid, which write them into the current row.
        mForm.Ingredient_Quantity.Value = mQuantity
        mForm.Ingredient_Unit.Text = mUnit
        mForm.Ingredient_Ingredient.Text = mText
    End Sub

    ''' <summary>
    ''' Types a whole recipe into the editor and saves it: the ingredients row by row (100 g,
    ''' 200 g ...), two steps, a tag, and with mPortions > 0 a convertible portion count.
    ''' </summary>
    Private Function SaveNewRecipe(mName As String, mTag As String, mPortions As Integer, ParamArray mIngredients() As String) As String
        ' A portion count above zero ticks FTNotConversion and sets the count and the unit
        ' "porce". The convert test shows that such a recipe can be scaled, while one saved with 0
        ' is refused.
        Dim f As elbeVio.FEditRecipe = OpenEditor("")
        f.FTName.Text = mName
        f.FTCategory.Text = "1"
        If mPortions > 0 Then
            f.FTNotConversion.Checked = True
            f.FTBodyCount.Value = mPortions
            f.FTUnit.Text = "porce"
        End If
        ' Each further ingredient gets a new row from the toolbar, and the cursor moves to column
        ' 3 of that row before typing. Quantities are 100 × (index + 1): for three ingredients
        ' 100, 200 and 300 g.
        For mI As Integer = 0 To UBound(mIngredients)
            If mI > 0 Then
                f.ToolButtonIngredients.PerformClick()
                f.FGridIngredients.CurrentCell = f.FGridIngredients.Item(3, mI)
            End If
            TypeIngredient(f, 100 * (mI + 1), "g", mIngredients(mI))
        Next
        ' The first step goes into row 0. Then a row is added and the cursor set to row 1 for the
        ' second step.
        f.FTextProcedures.Text = "Krok 1"
        f.ToolStripButton2.PerformClick()
        f.FGridProcedures.CurrentCell = f.FGridProcedures.Item(0, 1)
        f.FTextProcedures.Text = "Krok 2"
        If mTag <> "" Then
            ShowTab(f, f.Button5)
            f.FTag.Text = mTag
            f.Button5.PerformClick()
        End If
        f.FBOK.PerformClick()
        ' Looks the recipe up by name. The result is an empty string when nothing was saved, which
        ' is what the asserts elsewhere check against.
        Return TestEnv.Sql("SELECT rID FROM Recipe WHERE rName = '" & mName & "'")
    End Function

    Private Function Column(mSql As String) As String
        ' Joins the rows of a one-column query with commas, for example "mouka,vejce".
        Return String.Join(",", ixteNia.Firebird.SelectSQLArray(mSql))
    End Function

    Private Function GridColumn(mGrid As DataGridView, mColumn As Integer) As String
        ' Joins one column over all grid rows. A grid with an empty new row at the end gives a
        ' trailing comma, as in "maso,cibule,paprika,", while the procedures grid gives "Krok
        ' 1,Krok 2".
        Return String.Join(",", mGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(mColumn).Value)))
    End Function

    <Fact>
    Public Sub NewRecipeFromTheMenuSavesNameIngredientsProceduresRatingAndTags()
        StartProgram()
        Dim mEnabled As Boolean = False
        ' The whole edit runs inside the modal editor that mNewRecipe opens below. The test reads
        ' the results only after that call returns.
        OnDialog("FEditRecipe",
            Sub(mDialog)
                Dim f As elbeVio.FEditRecipe = CType(mDialog, elbeVio.FEditRecipe)
                f.FTName.Text = "Bábovka"
                ' Two categories ticked in the picker and taken with its own OK; the editor must
                ' take input again afterwards.
                OnDialog("FCategory",
                    Sub(mPicker)
                        With CType(mPicker, elbeVio.FCategory)
                            .FTreeCategory.Nodes.Find("1", True)(0).Checked = True
                            .FTreeCategory.Nodes.Find("2", True)(0).Checked = True
                            .FBOK.PerformClick()
                        End With
                    End Sub)
                ' Opens the category picker. f.Enabled is read right after, because the editor
                ' must accept input again once the picker has closed.
                f.Button7.PerformClick()
                mEnabled = f.Enabled
                TypeIngredient(f, 250, "g", "mouka")
                f.ToolButtonIngredients.PerformClick()
                f.FGridIngredients.CurrentCell = f.FGridIngredients.Item(3, 1)
                ' The second ingredient goes into row 1, which the toolbar added. The note is
                ' written into that same row.
                TypeIngredient(f, 3, "ks", "vejce")
                f.Ingredient_Note.Text = "velká"

                f.FTextProcedures.Text = "Smíchat."
                f.ToolStripButton2.PerformClick()
                f.FGridProcedures.CurrentCell = f.FGridProcedures.Item(0, 1)
                f.FTextProcedures.Text = "Péct 40 minut."

                f.FTVerifing.Checked = True
                ' The third rating star raises its click, and rRating is stored as 3.
                Raise(f.FRatA3, "OnClick", EventArgs.Empty)
                ShowTab(f, f.Button5)
                f.FTag.Text = "sladké"
                f.Button5.PerformClick()
                f.FBOK.PerformClick()
            End Sub)
        elbeVio.xGlobal.mNewRecipe()

        Assert.True(mEnabled)
        ' The messages are joined into one string, so a failing assert shows all of them.
        Assert.Equal("", String.Join("|", TestEnv.Messages))
        Dim mID As String = TestEnv.Sql("SELECT rID FROM Recipe WHERE rName = 'Bábovka'")
        Assert.NotEqual("", mID)
        Assert.Equal("3", TestEnv.Sql("SELECT rRating FROM Recipe WHERE rID = '" & mID & "'"))
        Assert.Equal("mouka,vejce", Column("SELECT rCaption FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("250,3", Column("SELECT rQuantity FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("g,ks", Column("SELECT rUnit FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("velká", TestEnv.Sql("SELECT rNote FROM Ingredients WHERE rRecipe_ID = '" & mID & "' AND rCaption = 'vejce'"))
        Assert.Contains("<P><T><![CDATA[Smíchat.]]></T><I></I></P><P><T><![CDATA[Péct 40 minut.]]></T><I></I></P>",
                        TestEnv.Sql("SELECT rProcedure FROM Recipe WHERE rID = '" & mID & "'"))
        Assert.Equal("sladké", TestEnv.Sql("SELECT T.rText FROM TAGS T JOIN TAGSLINK L ON L.rTag_ID = T.rID WHERE L.rLink_ID = '" & mID & "' AND L.rTypeLink = 0"))
        Assert.Equal("1,2", Column("SELECT rCategory_ID FROM CATEGORIESLINK WHERE Item_ID = '" & mID & "' ORDER BY rCategory_ID"))
    End Sub

    <Fact>
    Public Sub SaveWithoutNameOrCategoryIsRefusedAndCancelAsksBeforeDroppingTheEdits()
        StartProgram()
        Dim mCount As String = TestEnv.Sql("SELECT count(*) FROM Recipe")
        Dim f As elbeVio.FEditRecipe = OpenEditor("")
        TypeIngredient(f, 1, "kg", "brambory")
        ' The first OK lacks the name and the second lacks the category. Each is refused with
        ' ERR00010 and the field's caption, in that order, and the editor stays open.
        f.FBOK.PerformClick()
        f.FTName.Text = "Bramborová kaše"
        f.FBOK.PerformClick()
        Assert.Equal({elbeVio.Functions.Lng("ERR00010") & " '" & elbeVio.Functions.Lng(CStr(f.FTName.Tag)) & "'.",
                      elbeVio.Functions.Lng("ERR00010") & " '" & elbeVio.Functions.Lng(CStr(f.FTCategory.Tag)) & "'."}, TestEnv.Messages)
        Assert.True(f.Visible)

        ' Storno asks about the edits: No keeps the editor open, Yes closes it.
        TestEnv.Messages.Clear()
        ' The queued No answers the first question. The second Storno has no queued answer and the
        ' editor closes, as it would with Yes.
        TestEnv.Answers.Enqueue(DialogResult.No)
        f.FBStorno.PerformClick()
        Assert.True(f.Visible)
        f.FBStorno.PerformClick()
        Assert.False(f.Visible)
        Assert.Equal(2, TestEnv.Messages.Where(Function(m) m.StartsWith(elbeVio.Functions.Lng("EDR00055"))).Count())
        ' Neither refused saves nor the cancel left a recipe or ingredient row behind.
        Assert.Equal(mCount, TestEnv.Sql("SELECT count(*) FROM Recipe"))
        Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM Ingredients"))
    End Sub

    <Fact>
    Public Sub ProcedureToolbarMovesAndDeletesStepsAndALoneStepIsStoredAsText()
        StartProgram()
        Dim f As elbeVio.FEditRecipe = OpenEditor("")
        f.FTName.Text = "Čaj"
        f.FTCategory.Text = "1"
        f.FTextProcedures.Text = "Ohřát vodu."
        ' Three steps: "Ohřát vodu." in row 0, then "Zalít." and "Louhovat.", each typed into a
        ' newly added last row.
        For Each mStep As String In {"Zalít.", "Louhovat."}
            f.ToolStripButton2.PerformClick()
            f.FGridProcedures.CurrentCell = f.FGridProcedures.Item(0, f.FGridProcedures.RowCount - 1)
            f.FTextProcedures.Text = mStep
        Next
        ' The last step one up, then the first one down, then the (new) first one deleted.
        f.ToolStripButton12.PerformClick()
        f.FGridProcedures.CurrentCell = f.FGridProcedures.Item(0, 0)
        f.ToolStripButton13.PerformClick()
        Assert.Equal("Louhovat.,Ohřát vodu.,Zalít.", GridColumn(f.FGridProcedures, 0))
        f.FGridProcedures.CurrentCell = f.FGridProcedures.Item(0, 0)
        ' Deleting row 0 leaves two steps, which are stored as the <RP> list of <P> entries.
        f.ToolStripButton8.PerformClick()
        f.FBOK.PerformClick()
        Dim mID As String = TestEnv.Sql("SELECT rID FROM Recipe WHERE rName = 'Čaj'")
        Assert.EndsWith("<RP><P><T><![CDATA[Ohřát vodu.]]></T><I></I></P><P><T><![CDATA[Zalít.]]></T><I></I></P></RP>",
                        TestEnv.Sql("SELECT rProcedure FROM Recipe WHERE rID = '" & mID & "'"))

        f = OpenEditor(mID)
        Assert.Equal("Ohřát vodu.,Zalít.", GridColumn(f.FGridProcedures, 0))
        f.FGridProcedures.CurrentCell = f.FGridProcedures.Item(0, 0)
        ' With one step left, the procedure is stored as plain text without the list markup, and
        ' reopening still shows it in the grid.
        f.ToolStripButton8.PerformClick()
        f.FBOK.PerformClick()
        Assert.Equal("Zalít.", TestEnv.Sql("SELECT rProcedure FROM Recipe WHERE rID = '" & mID & "'"))
        f = OpenEditor(mID)
        Assert.Equal("Zalít.", GridColumn(f.FGridProcedures, 0))
        f.Close()
    End Sub

    <Fact>
    Public Sub EditedRecipeShowsItsValuesAndSavesChangesOverItsOwnRows()
        StartProgram()
        ' A second recipe exists with its own tag "zima", so the edit can pick a stored tag and
        ' the row counts can show nothing else was touched.
        SaveNewRecipe("Zelný salát", "zima", 0, "zelí")
        Dim mID As String = SaveNewRecipe("Guláš", "léto", 0, "maso", "cibule", "paprika")
        ' The ingredient IDs are kept to show that the save updates the existing rows rather than
        ' writing new ones.
        Dim mIngredientIDs() As String = ixteNia.Firebird.SelectSQLArray("SELECT rID FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList")

        Dim f As elbeVio.FEditRecipe = OpenEditor(mID)
        Assert.Equal("Guláš", f.FTName.Text)
        ' Column 5 holds the captions and column 3 the quantities, each with the grid's empty new
        ' row at the end.
        Assert.Equal("maso,cibule,paprika,", GridColumn(f.FGridIngredients, 5))
        Assert.Equal("100,200,300,", GridColumn(f.FGridIngredients, 3))
        Assert.Equal("Krok 1,Krok 2", GridColumn(f.FGridProcedures, 0))
        Assert.Equal({"léto"}, f.FTagsList.Items.Cast(Of String))

        ' Rename, delete "cibule" with the toolbar, and swap the tag for a stored one (FAddTag).
        f.FTName.Text = "Hovězí guláš"
        f.FGridIngredients.CurrentCell = f.FGridIngredients.Item(3, 1)
        ' Deletes row 1 ("cibule") with the toolbar.
        f.ToolStripButton5.PerformClick()
        ShowTab(f, f.Button6)
        f.FTagsList.SelectedIndex = 0
        ' Removes the selected tag "léto" from the list.
        f.Button6.PerformClick()
        ' The FAddTag action is registered before Button5 is clicked, because the click opens that
        ' dialog here.
        OnDialog("FAddTag",
            Sub(mDialog)
                Dim mTags As elbeVio.FAddTag = CType(mDialog, elbeVio.FAddTag)
                mTags.FTagList.SetItemChecked(mTags.FTagList.Items.IndexOf("zima"), True)
                mTags.FBOK.PerformClick()
            End Sub)
        f.Button5.PerformClick()
        f.FBOK.PerformClick()

        Assert.Equal("", String.Join("|", TestEnv.Messages))
        Assert.Equal("Hovězí guláš", TestEnv.Sql("SELECT rName FROM Recipe WHERE rID = '" & mID & "'"))
        Assert.Equal("2", TestEnv.Sql("SELECT count(*) FROM Recipe"))
        ' Rows 0 and 2 keep their IDs. After the save, "léto" is also gone from TAGS, leaving
        ' "zima" as its only text.
        Assert.Equal(mIngredientIDs(0) & "," & mIngredientIDs(2), Column("SELECT rID FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("maso,paprika", Column("SELECT rCaption FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("zima", Column("SELECT T.rText FROM TAGS T JOIN TAGSLINK L ON L.rTag_ID = T.rID WHERE L.rLink_ID = '" & mID & "'"))
        Assert.Equal("zima", Column("SELECT rText FROM TAGS"))
    End Sub

    <Fact>
    Public Sub MovedIngredientRowsAreSavedInTheNewOrder()
        StartProgram()
        Dim mID As String = SaveNewRecipe("Koláč", "", 0, "A", "B", "C")
        Dim f As elbeVio.FEditRecipe = OpenEditor(mID)
        f.FGridIngredients.CurrentCell = f.FGridIngredients.Item(3, 0)
        ' Two moves down take "A" from row 0 to row 2 (B,A,C, then B,C,A), and the current row
        ' follows it.
        f.mDownRow(True)
        f.mDownRow(True)
        Assert.Equal("B,C,A,", GridColumn(f.FGridIngredients, 5))
        Assert.Equal(2, f.FGridIngredients.CurrentRow.Index)
        ' The top row cannot go up; the toolbar's up button moves the row under the cursor.
        f.FGridIngredients.CurrentCell = f.FGridIngredients.Item(3, 0)
        ' Moving row 0 up changes nothing. The toolbar's up button then moves "A" from row 2 to
        ' row 1, giving B,A,C.
        f.mUpRow(True)
        f.FGridIngredients.CurrentCell = f.FGridIngredients.Item(3, 2)
        f.ToolStripButton6.PerformClick()
        Assert.Equal("B,A,C,", GridColumn(f.FGridIngredients, 5))
        f.FBOK.PerformClick()

        Assert.Equal("B,A,C", Column("SELECT rCaption FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        ' The quantities move with their rows, so 100, 200 and 300 are stored as 200, 100, 300.
        Assert.Equal("200,100,300", Column("SELECT rQuantity FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
    End Sub

    <Fact>
    Public Sub LinkedNutritionGivesTheRecipeValuesAndAMismatchOnSaveIsAsked()
        StartProgram()
        Dim f As elbeVio.FEditRecipe = OpenEditor("")
        f.FTName.Text = "Chléb"
        f.FTCategory.Text = "1"
        TypeIngredient(f, 500, "g", "mouka")
        Dim mSearchWidth As Integer
        ' The nutrition icon of the row opens FLinkNutrition; "Nový" there adds the NUTRITION row
        ' (FEditNutrition), which is then linked to the ingredient.
        OnDialog("FLinkNutrition",
            Sub(mDialog)
                Dim mLink As elbeVio.FLinkNutrition = CType(mDialog, elbeVio.FLinkNutrition)
                mSearchWidth = mLink.ToolStripTextBox1.TextBox.Width
                mLink.ToolStripButton5.PerformClick()
                mLink.FBOK.PerformClick()
            End Sub)
        OnDialog("FEditNutrition",
            Sub(mDialog)
                Dim mNutrition As elbeVio.FEditNutrition = CType(mDialog, elbeVio.FEditNutrition)
                mNutrition.TextBox4.Text = "Mouka hladká"
                mNutrition.FEnergyValue.Value = 340
                mNutrition.FProteinValue.Value = 10
                mNutrition.FCarbohydrateValue.Value = 70
                mNutrition.FFatValue.Value = 1.5D
                mNutrition.FBOK.PerformClick()
            End Sub)
        ' Column 9 of row 0 is the row's nutrition icon, which opens FLinkNutrition.
        Raise(f.FGridIngredients, "OnCellContentClick", New DataGridViewCellEventArgs(9, 0))
        Assert.Equal(300, mSearchWidth)
        Assert.Equal("Mouka hladká", TestEnv.Sql("SELECT NUTRITION_NAME FROM NUTRITIONLINK WHERE INGREDIENTS_CAPTION = 'mouka'"))
        Assert.Equal("340", TestEnv.Sql("SELECT rEnergy FROM NUTRITION WHERE rName = 'Mouka hladká'"))

        ' "Vypočítat": kcal of the NUTRITION row in kJ (x 4.18), and the grams.
        Raise(f.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel2.Links(0)))
        ' The energy is converted: 340 × 4.18 = 1421.2, shown as 1421. Protein, carbohydrates and
        ' fat are taken as the NUTRITION row gives them.
        Assert.Equal({1421D, 10D, 70D, 1.5D}, {f.FTEnergyValue.Value, f.FTProtein.Value, f.FTCarbohydrate.Value, f.FTFats.Value})

        ' A typed energy that differs is asked about on save; No stores the computed values.
        TestEnv.Messages.Clear()
        f.FTEnergyValue.Value = 1000
        TestEnv.Answers.Enqueue(DialogResult.No)
        ' The typed 1000 differs from the computed 1421, so the save asks with EDR00086. The
        ' queued No stores the computed values.
        f.FBOK.PerformClick()
        Assert.StartsWith(elbeVio.Functions.Lng("EDR00086"), TestEnv.Messages.Single())
        Dim mID As String = TestEnv.Sql("SELECT rID FROM Recipe WHERE rName = 'Chléb'")
        Assert.Equal("1421", TestEnv.Sql("SELECT rEnergyValue FROM Recipe WHERE rID = '" & mID & "'"))
        ' The decimal comma comes from the text form in which the stored 1.5 is read back.
        Assert.Equal("1,5", TestEnv.Sql("SELECT rFats FROM Recipe WHERE rID = '" & mID & "'"))
    End Sub

    <Fact>
    Public Sub QuickAddedIngredientsBecomeRows()
        StartProgram()
        Dim f As elbeVio.FEditRecipe = OpenEditor("")
        f.FTName.Text = "Palačinky"
        f.FTCategory.Text = "1"
        OnDialog("FAddQuickIngredients",
            Sub(mDialog)
                ' Four lines in one go. "250 g mouka" becomes 250 g. The range "1 - 2 ks vejce" is
                ' stored as 2 ks. "Náplň:" becomes a title row with no quantity or unit. "džem"
                ' gets quantity 0 and no unit.
                CType(mDialog, elbeVio.FAddQuickIngredients).FIngredients.Text = "250 g mouka" & vbCrLf & "1 - 2 ks vejce" & vbCrLf & "Náplň:" & vbCrLf & "džem"
                CType(mDialog, elbeVio.FAddQuickIngredients).FBOK.PerformClick()
            End Sub)
        f.ToolStripButton1.PerformClick()
        Assert.True(f.Enabled)

        OnDialog("FAddQuickIngredients",
            Sub(mDialog)
                CType(mDialog, elbeVio.FAddQuickIngredients).FIngredients.Text = "1 l mléka"
                CType(mDialog, elbeVio.FAddQuickIngredients).FBStorno.PerformClick()
            End Sub)
        ' The second quick dialog is cancelled, so the four rows from the first one stay.
        f.ToolStripButton1.PerformClick()
        Assert.Equal(4, f.FGridIngredients.RowCount)
        f.FBOK.PerformClick()

        Dim mID As String = TestEnv.Sql("SELECT rID FROM Recipe WHERE rName = 'Palačinky'")
        Assert.Equal("mouka,vejce,Náplň:,džem", Column("SELECT rCaption FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("250,2,0,0", Column("SELECT rQuantity FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("g,ks,,", Column("SELECT rUnit FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
        Assert.Equal("0,0,1,0", Column("SELECT rIsTitle FROM Ingredients WHERE rRecipe_ID = '" & mID & "' ORDER BY rList"))
    End Sub

    <Fact>
    Public Sub ChosenPictureIsStoredResizedUnderMainShownAgainAndDeleted()
        Dim mData As String = TestEnv.StartProgram()
        elbeVio.GlobalProcedurs.ChangeTextDBCategory()
        Dim mSource As String = IO.Path.Combine(mData, "foto.jpg")
        ' A 700 × 350 JPEG source.
        Using mImage As New Bitmap(700, 350)
            mImage.Save(mSource, Imaging.ImageFormat.Jpeg)
        End Using
        Dim f As elbeVio.FEditRecipe = OpenEditor("")
        f.FTName.Text = "Řízek"
        f.FTCategory.Text = "1"
        ' The path FBPicture's file dialog puts into the field (Mono's dialog itself deadlocks on
        ' its thumbnail thread when closed from a test).
        f.FTPictureInfo.Text = mSource
        ' The same file serves as the author picture. It is stored separately, under Author.
        f.FTAuthorPictureInfo.Text = mSource
        f.FBOK.PerformClick()

        Dim mID As String = TestEnv.Sql("SELECT rID FROM Recipe WHERE rName = 'Řízek'")
        ' The stored file is named after the recipe ID. The main picture is kept as a JPEG 350
        ' wide, and the author picture 150 wide.
        Assert.Equal(mID & ".jpg", TestEnv.Sql("SELECT rPicture FROM Recipe WHERE rID = '" & mID & "'"))
        Using mSaved As Image = Image.FromFile(IO.Path.Combine(mData, "Data", "Pictures", "Main", mID & ".jpg"))
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, mSaved.RawFormat.Guid)
            Assert.Equal(350, mSaved.Width)
        End Using
        ' The author picture (FBAuthorPicture) goes under Author, 150 wide.
        Assert.Equal(mID & ".jpg", TestEnv.Sql("SELECT rPictureAuthor FROM Recipe WHERE rID = '" & mID & "'"))
        Using mSaved As Image = Image.FromFile(IO.Path.Combine(mData, "Data", "Pictures", "Author", mID & ".jpg"))
            Assert.Equal(150, mSaved.Width)
        End Using

        f = OpenEditor(mID)
        Assert.Equal(mID & ".jpg", f.FTPictureInfo.Text)
        ShowTab(f, f.FBPictureDelete)
        ' The delete clears the recipe's picture field to an empty string on save.
        f.FBPictureDelete.PerformClick()
        f.FBOK.PerformClick()
        Assert.Equal("", TestEnv.Sql("SELECT rPicture FROM Recipe WHERE rID = '" & mID & "'"))
    End Sub

    <Fact>
    Public Sub StoredIngredientPictureOpensInThePictureDialogAndStays()
        StartProgram()
        Dim mID As String = SaveNewRecipe("Guláš", "", 0, "maso")
        Dim mFile As String = TestEnv.Native(elbeVio.Main.App.PicturesPath & "\Ingredient\maso.jpg")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(mFile))
        Using mBitmap As New Bitmap(500, 400)
            mBitmap.Save(mFile, Imaging.ImageFormat.Jpeg)
        End Using
        ' The picture name is set directly in the database. ExecuteSQL answers "OK" on success.
        Assert.Equal("OK", elbeVio.AuxiliaryFunction.ExecuteSQL("UPDATE Ingredients SET rPicture = 'maso.jpg' WHERE rRecipe_ID = '" & mID & "'", False))

        Dim f As elbeVio.FEditRecipe = OpenEditor(mID)
        f.FGridIngredients.CurrentCell = f.FGridIngredients.Item(3, 0)
        Dim mShown As String = ""
        OnDialog("FEditPicture",
            Sub(mDialog)
                mShown = CType(mDialog, elbeVio.FEditPicture).FTPictureInfo.Text
                CType(mDialog, elbeVio.FEditPicture).OK_Button.PerformClick()
            End Sub)
        ' The picture button works on the current ingredient row, whose stored name the dialog
        ' shows. OK keeps the name in grid column 8, and no message appears.
        f.ToolStripButton9.PerformClick()
        Assert.Equal("maso.jpg", mShown)
        Assert.Equal("maso.jpg", CStr(f.FGridIngredients.Item(8, 0).Value))
        Assert.Empty(TestEnv.Messages)
    End Sub

    <Fact>
    Public Sub ConvertRecipeScalesTheQuantitiesOrRefusesAFixedRecipe()
        StartProgram()
        Dim mFixed As String = SaveNewRecipe("Dort", "", 0, "mouka")
        Dim mID As String = SaveNewRecipe("Knedlíky", "", 4, "mouka", "mléko")

        ' A recipe saved with portion count 0 is refused by the convert dialog with a REC00003 /
        ' REC00005 message, so no dialog action is needed for it.
        elbeVio.GlobalProcedurs.NacteniReceptuQuick(mFixed)
        elbeVio.My.MyProject.Forms.FConvertRecipe.ShowDialog()
        Assert.Equal(elbeVio.Functions.Lng("REC00003") & "!" & vbNewLine & elbeVio.Functions.Lng("REC00005") & ".", TestEnv.Messages.Single())

        elbeVio.GlobalProcedurs.NacteniReceptuQuick(mID)
        Dim mShown As Decimal
        OnDialog("FConvertRecipe",
            Sub(mDialog)
                Dim mConvert As elbeVio.FConvertRecipe = CType(mDialog, elbeVio.FConvertRecipe)
                mShown = mConvert.FTBodyCount.Value
                mConvert.FTBodyCount.Value = 6
                mConvert.OK_Button.PerformClick()
            End Sub)
        ' The dialog shows the stored 4 portions, and 6 is entered. Each quantity scales by 6/4:
        ' 100 g to 150 and 200 g to 300, read back from the loaded recipe.
        elbeVio.My.MyProject.Forms.FConvertRecipe.ShowDialog()
        Assert.Equal(4D, mShown)
        Assert.Equal(150.0, CDbl(elbeVio.GlobalProcedurs.GetFieldValueIngredientRecipe("RQUANTITY", 0)))
        Assert.Equal(300.0, CDbl(elbeVio.GlobalProcedurs.GetFieldValueIngredientRecipe("RQUANTITY", 1)))
    End Sub

    ''' <summary>
    ''' Three user fields of Nastavení with two values each (IDs 1-2, 3-4, 5-6), picked in the editor as
    ''' xGlobal.mNewRecipe and FMain.mEditRecipe open it (one instance for several openings).
    ''' </summary>
    <Fact>
    Public Sub UserFieldsAreStoredFromAnyTabKeptByAnEditAndANewRecipeStartsEmpty()
        StartProgram()
        For mI As Integer = 1 To 3
            elbeVio.GlobalProcedurs.UlozNastaveni("eUserFieldDefName" & mI, "Pole " & mI)
            elbeVio.GlobalProcedurs.UlozNastaveni("eUserFieldDefVisible" & mI, "1")
            For mJ As Integer = 1 To 2
                ' IDs follow 2·mI − 2 + mJ, so field 1 gets 1 and 2, field 2 gets 3 and 4, and
                ' field 3 gets 5 and 6. The value names are H<field><position>, for example H22 =
                ' ID 4.
                elbeVio.AuxiliaryFunction.ExecuteSQL("INSERT INTO UserFields (rID, rUserDefItem, rPositions, rName, rParent_ID) VALUES (" & (2 * mI - 2 + mJ) & ", " & mI & ", " & mJ & ", 'H" & mI & mJ & "', 0)", False)
            Next
        Next
        elbeVio.AuxiliaryFunction.ExecuteSQL("INSERT INTO SubCategory (rID, rCaption) VALUES (1, 'Dezert')", False)
        ' Reloads the parameters so the editor sees the user fields just defined.
        elbeVio.xGlobal.LoadParameters2()
        ' mNewRecipe reuses this same default instance, so the actions below work on f directly.
        Dim f As elbeVio.FEditRecipe = elbeVio.My.MyProject.Forms.FEditRecipe
        Dim mUserIDs As String = "SELECT rUserItem1_ID || '/' || rUserItem2_ID || '/' || rUserItem3_ID FROM Recipe WHERE rName = 'Buchty'"

        ' New: the fields are picked on their tab, the save is pressed on the first one.
        OnDialog("FEditRecipe",
            Sub(mDialog)
                f.FTName.Text = "Buchty"
                f.FTCategory.Text = "1"
                ShowTab(f, f.FTUserItem1)
                f.FTUserItem1.Text = "H11"
                f.FTUserItem2.Text = "H22"
                f.FTUserItem3.Text = "H31"
                f.FTSubCategory.SelectedIndex = 1
                f.FTSearchText.Text = "kynuté"
                f.FTEnergyValue.Value = 900
                f.FTProtein.Value = 8
                f.FTCarbohydrate.Value = 40
                f.FTFats.Value = 12
                ' The save is pressed from tab 0, so values picked on another tab must still be
                ' stored. H11, H22 and H31 store as 1/4/5.
                f.FTabs.SelectedIndex = 0
                f.FBOK.PerformClick()
            End Sub)
        elbeVio.xGlobal.mNewRecipe()
        Assert.Equal("1/4/5", TestEnv.Sql(mUserIDs))

        ' New again: nothing of the recipe before.
        Dim mShown As String = ""
        OnDialog("FEditRecipe",
            Sub(mDialog)
                mShown = String.Join("/", {f.FTUserItem1.Text, f.FTUserItem2.Text, f.FTUserItem3.Text, CStr(f.FTSubCategory.SelectedIndex), f.FTSearchText.Text,
                                           CStr(f.FTEnergyValue.Value), CStr(f.FTProtein.Value), CStr(f.FTCarbohydrate.Value), CStr(f.FTFats.Value)})
                f.FBStorno.PerformClick()
            End Sub)
        elbeVio.xGlobal.mNewRecipe()
        ' A second new recipe must start empty: no user field values, no sub-category (index −1),
        ' no search text and zero nutrition values.
        Assert.Equal("///-1//0/0/0/0", mShown)

        ' Edit in a new instance (as after a new start): the stored names are shown; saved
        ' unchanged they stay, a changed one is stored.
        elbeVio.My.MyProject.Forms.FEditRecipe = Nothing
        f = elbeVio.My.MyProject.Forms.FEditRecipe
        Dim mID As String = TestEnv.Sql("SELECT rID FROM Recipe WHERE rName = 'Buchty'")
        For Each mPick As String In {"", "H12"}
            OnDialog("FEditRecipe",
                Sub(mDialog)
                    mShown = f.FTUserItem1.Text & "/" & f.FTUserItem2.Text & "/" & f.FTUserItem3.Text
                    If mPick <> "" Then f.FTUserItem1.Text = mPick
                    f.FBOK.PerformClick()
                End Sub)
            elbeVio.GlobalProcedurs.NacteniReceptuQuick(mID)
            f.FID.Text = mID
            ' The first pass saves unchanged and the IDs stay. The second picks H12 (ID 2) for
            ' field 1, giving 2/4/5.
            f.ShowDialog()
            If mPick = "" Then Assert.Equal("H11/H22/H31", mShown)
        Next
        Assert.Equal("2/4/5", TestEnv.Sql(mUserIDs))
    End Sub

End Class
