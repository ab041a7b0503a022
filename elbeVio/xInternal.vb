Imports System.IO

Module xInternal

    ''' <summary>
    ''' Runs mSQL on the shared connection myConnection and returns the filled table, named mTable.
    ''' No connection state is checked here: as with any ADO.NET data adapter, Fill opens a closed
    ''' connection for the call and closes it again, and leaves an open one open.
    ''' </summary>
    Public Function SelectToDataTable(mSQL As String, mTable As String) As DataTable
        Dim adapter As New FirebirdSql.Data.FirebirdClient.FbDataAdapter()
        Dim dsBooks As New DataSet()
        Dim tblBooks As New DataTable()

        ' Create connection
        Dim mConnection As FirebirdSql.Data.FirebirdClient.FbConnection = myConnection

        ' Create table
        adapter.SelectCommand = New FirebirdSql.Data.FirebirdClient.FbCommand(mSQL, mConnection)
        tblBooks.TableName = mTable
        dsBooks.Tables.Add(tblBooks)

        ' Fill table
        adapter.Fill(tblBooks)
        Return tblBooks
    End Function

    ''' <summary>
    ''' Rebuilds FMain.FGrid in one of two modes. In the normal mode mWhereText,
    ''' mWhereDeniedIngredients and mWhere are combined into joins and a WHERE clause, followed by
    ''' GROUP BY and an optional ORDER BY. In the alone mode mAloneCondition is appended as it
    ''' stands after "FROM Recipe A" and the recipe search controls are cleared. On a Firebird error
    ''' in the normal mode, it retries once in the alone mode.
    ''' </summary>
    Public Sub LoadRecipesToGridQuick(mOrder As String, ByVal mWhere As String, mWhereText As String, mWhereDeniedIngredients As String, mSelectedID As String, mInfoPanel As ToolStripStatusLabel, Optional mAloneCondition As String = "")
        Dim mCommandText As String = ""
        ' The list holds the raw columns behind the selected expressions. The LEFT JOIN on
        ' Ingredients yields one row per matching ingredient, and this clause folds those rows
        ' back into one row per recipe.
        Dim mGroupBy As String = "GROUP BY A.RID, A.rCheck, A.rName, A.rTime, A.RRATING, A.RDIFFICULTY, A.rAuthor, A.RISMEDIAINCLUDE"

        ' The column table is built lazily on the first call, and the If below also refuses to run
        ' while it is still Nothing.
        If GridRecipeCollumn Is Nothing Then LoadGridRecipeField()
        ' If no connection can be opened, nothing is loaded, but NoShowSelectInformation is still
        ' lowered at the end of the sub.
        If OpenSQLConnection("", False) = True And GridRecipeCollumn Is Nothing = False Then
            App.AppRedyUserAction = False

            FMain.FTInfo.Text = Lng("GLO00019") & "..."
            FMain.StatusStrip1.Refresh()

            NoShowSelectInformation = True
            Try
                Dim i As Integer = 0
                NoAutoChange = True
                mCommandText = "SELECT "
                ' The loop stops one short of the last entry, so index 7, whose mDbName is empty,
                ' is never read, and seven columns are selected. An expression with a dot in its
                ' first three characters gets TRIM: "A.rName" starts "A.r" and becomes
                ' TRIM(A.rName), while "iif( A.rTime ..." starts "iif" and is used as is.
                For i = 0 To UBound(GridRecipeCollumn) - 1
                    If GridRecipeCollumn(i).mDbName <> "" Then
                        If InStr(Left(GridRecipeCollumn(i).mDbName, 3), ".") > 0 Then
                            mCommandText = mCommandText & "TRIM(" & GridRecipeCollumn(i).mDbName & "), "
                        Else
                            mCommandText = mCommandText & "" & GridRecipeCollumn(i).mDbName & ", "
                        End If
                    End If
                Next
                mCommandText = RemoveLastSeparator(mCommandText, ", ")
                Dim myGrid As DataGridView = FMain.FGrid
                mCommandText = mCommandText & " FROM Recipe A"
                ' In the alone mode the caller's condition replaces every filter, so the search
                ' text, sub-category, quick search and check boxes are cleared, because none of
                ' them is applied.
                If mAloneCondition <> "" Then
                    FMain.FTHledejText.Text = ""
                    FMain.FCSelf.Checked = False
                    FMain.FCVerifing.Checked = False
                    FMain.FCCheck.Checked = False
                    FMain.FCIsBio.Checked = False
                    FMain.FCIsPicture.Checked = False
                    FMain.FTHledejSubCategory.Text = ""
                    FMain.FQuickSearch.Text = ""
                    mCommandText = mCommandText & " " & mAloneCondition
                Else
                    ' The categories link is joined under the alias C only when mWhere refers to
                    ' c.rcategory_id, compared in lower case.
                    If InStr(LCase(mWhere), "c.rcategory_id") > 0 Then mCommandText = mCommandText & " INNER JOIN CATEGORIESLINK C ON C.ITEM_ID=A.RID"

                    If mWhereText <> "" Or mWhereDeniedIngredients <> "" Then
                        ' When mWhereText contains "WHERE" anywhere (case-sensitive), it is
                        ' treated as a complete clause with its own joins and appended as it
                        ' stands. In that case mWhereDeniedIngredients is not added.
                        If InStr(mWhereText, "WHERE") > 0 Then
                            mCommandText = mCommandText & " " & mWhereText
                        Else
                            If mWhereText <> "" And mWhereDeniedIngredients <> "" Then
                                mCommandText = mCommandText & " LEFT JOIN Ingredients I ON A.rID=I.rRecipe_ID WHERE (" & mWhereText & ") AND (" & mWhereDeniedIngredients & ")"
                            Else
                                If mWhereText <> "" Then
                                    mCommandText = mCommandText & " LEFT JOIN Ingredients I ON A.rID=I.rRecipe_ID WHERE (" & mWhereText & ")"
                                ElseIf mWhereDeniedIngredients <> "" Then
                                    mCommandText = mCommandText & " WHERE (" & mWhereDeniedIngredients & ")"
                                End If
                            End If
                        End If
                        ' Every branch above has produced a WHERE by this point, so mWhere is
                        ' joined with AND.
                        If mWhere <> "" Then mCommandText = mCommandText & " AND (" & mWhere & ")"
                    Else
                        ' With neither text nor denied conditions, mWhere alone opens the WHERE
                        ' clause.
                        If mWhere <> "" Then mCommandText = mCommandText & " WHERE " & mWhere
                    End If

                    mCommandText = mCommandText & " " & mGroupBy

                    'uprava razeni pro rrating a rdifficulty
                    If InStr(LCase(mOrder), "a.rtime") > 0 Or InStr(LCase(mOrder), "a.rname") > 0 Or InStr(LCase(mOrder), "a.rrating") > 0 Or InStr(LCase(mOrder), "a.rdifficulty") > 0 Or InStr(LCase(mOrder), "a.rauthor") > 0 Or InStr(LCase(mOrder), "a.rismediainclude") > 0 Then
                        mOrder = ""
                    End If
                    If Trim(mOrder) <> "" Then mCommandText = mCommandText & " ORDER BY " & mOrder
                End If

                Dim adapter As New FirebirdSql.Data.FirebirdClient.FbDataAdapter()
                Dim dsBooks As New DataSet()
                Dim tblBooks As New DataTable()
                Dim mConnection As FirebirdSql.Data.FirebirdClient.FbConnection = myConnection

                ' The split is case-sensitive, so element 1 is everything after the first "Recipe
                ' A". For example, "SELECT ... FROM Recipe A WHERE (x) GROUP BY ..." gives "WHERE
                ' (x) GROUP BY ...", which LastSelect(0) stores trimmed once the fill has
                ' succeeded.
                Dim mPoleSQL() As String = Split(mCommandText, "Recipe A", , CompareMethod.Binary)

                ' Create table
                adapter.SelectCommand = New FirebirdSql.Data.FirebirdClient.FbCommand(mCommandText, mConnection)
                tblBooks.TableName = "Recipe"
                dsBooks.Tables.Add(tblBooks)

                ' Fill table
                FMain.FGrid.CurrentCell = Nothing
                FMain.FGrid.Columns.Clear()
                adapter.Fill(tblBooks)
                ' Mono rebuilds a grid's columns from its data source when the grid's handle is made,
                ' for a grid on a hidden tab page when the page is first shown: the handle is made
                ' before binding, so the column set-up below stays.
                If Type.GetType("Mono.Runtime") IsNot Nothing Then FMain.FGrid.Handle.ToString()
                FMain.FGrid.DataSource = tblBooks
                If UBound(mPoleSQL) > 0 Then LastSelect(0) = Trim(mPoleSQL(1))

                'nazvy vyberu
                For i = 0 To UBound(GridRecipeCollumn) - 1
                    FMain.FGrid.Columns(i).HeaderText = GridRecipeCollumn(i).mText
                    FMain.FGrid.Columns(i).ReadOnly = True
                Next
                Dim checkColumn1 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()

                With checkColumn1
                    .Name = "MARK"
                    .HeaderText = ""
                    .CellTemplate = New DataGridViewCheckBoxCell()
                End With

                ' The insertion shifts the data columns to this layout: ID 0, MARK 1, name 2, time
                ' 3, rating 4, difficulty 5, author 6, media 7. The sort-glyph indices below and
                ' LoadWidthGridRecipe depend on it.
                FMain.FGrid.Columns.Insert(1, checkColumn1)

                LoadWidthGridRecipe()

                ' The row count text goes to the label the caller passed in, not to a fixed one.
                mInfoPanel.Text = ShowCountRecords(False)
                Application.DoEvents()
                myGrid = Nothing
                NoAutoChange = False

                ' Renders the preview of the grid's current row, or of its first row when there is
                ' no current row.
                mShowRecipeDetail()

                ' znaceni razeni
                Dim columnaOrder As SortOrder
                ' Only the exact value "ASC" gives an ascending glyph; any other value gives
                ' descending.
                If App.DefaultRazeniSmer = "ASC" Then
                    columnaOrder = SortOrder.Ascending
                Else
                    columnaOrder = SortOrder.Descending
                End If
                ' The setting is upper-cased before comparison, so its stored case does not
                ' matter. A column name outside these six leaves every header without a glyph.
                Select Case UCase(App.DefaultRazeni)
                    Case "A.RNAME"
                        FMain.FGrid.Columns(2).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RTIME"
                        FMain.FGrid.Columns(3).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RRATING"
                        FMain.FGrid.Columns(4).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RDIFFICULTY"
                        FMain.FGrid.Columns(5).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RAUTHOR"
                        FMain.FGrid.Columns(6).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RISMEDIAINCLUDE"
                        FMain.FGrid.Columns(7).HeaderCell.SortGlyphDirection = columnaOrder
                End Select

            Catch x As FirebirdSql.Data.FirebirdClient.FbException
                ' The retry happens only in the normal mode. The alone-mode call made below takes
                ' the Else branch on a second failure, so there is at most one retry per load.
                If mAloneCondition = "" Then
                    Dim mArrayAdvanched(3) As String
                    If InStr(mCommandText, "GROUP BY") > 0 Then
                        ' StringSuction recovers the WHERE section of the failed statement, using
                        ' the marker words around it. The recovered text is prefixed with WHERE
                        ' again below when it is not empty.
                        mArrayAdvanched(0) = StringSuction(mCommandText, "WHERE", "GROUP BY")
                        mArrayAdvanched(1) = StringSuction(mCommandText, "GROUP BY", "ORDER BY")
                    Else
                        mArrayAdvanched(0) = StringSuction(mCommandText, "WHERE", "ORDER BY")
                    End If
                    If InStr(mCommandText, "ORDER BY") > 0 Then
                        mArrayAdvanched(2) = StringSuction(mCommandText, "ORDER BY", "")
                    Else
                        mArrayAdvanched(2) = ""
                    End If
                    If mArrayAdvanched(0) <> "" Then mArrayAdvanched(0) = " WHERE " & mArrayAdvanched(0)
                    Dim mWhereText2 As String = ""
                    Dim ii As Integer
                    For ii = 0 To UBound(GridRecipeCollumn) - 1
                        If GridRecipeCollumn(ii).mDbName <> "" Then
                            If InStr(Left(GridRecipeCollumn(ii).mDbName, 3), ".") > 0 Then
                                mWhereText2 = mWhereText2 & "TRIM(" & GridRecipeCollumn(ii).mDbName & "), "
                            Else
                                mWhereText2 = mWhereText2 & "" & GridRecipeCollumn(ii).mDbName & ", "
                            End If
                        End If
                    Next
                    mWhereText2 = RemoveLastSeparator(mWhereText2, ", ")

                    ' The retry condition is the Ingredients join, the recovered WHERE section and
                    ' the GROUP BY. Any ORDER BY of the failed statement is left out.
                    mWhereText2 = "LEFT JOIN Ingredients I ON A.rID=I.rRecipe_ID" & mArrayAdvanched(0) & " " & mGroupBy

                    ' Passing the condition as mAloneCondition sends the nested call down the
                    ' alone branch, which also clears the search controls.
                    LoadRecipesToGridQuick("", "", "", "", "", mInfoPanel, mWhereText2)
                Else
                    ' In the alone mode, a Firebird error is only logged together with the failed
                    ' statement, and NoAutoChange is lowered.
                    WriteErrorLog("SQL:" + vbCrLf & mCommandText + vbCrLf & vbCrLf & x.Message & vbCrLf & vbCrLf & x.StackTrace)
                    NoAutoChange = False
                End If
            Catch ex As Exception
                WriteErrorLog("SQL:" + vbCrLf & mCommandText + vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            End Try

            mCommandText = Nothing
            ' Reached whether the load succeeded or failed, so user actions are allowed again
            ' after either outcome.
            App.AppRedyUserAction = True
        End If

        ' Runs even when the connection failed, so this flag never stays raised after the call.
        NoShowSelectInformation = False
    End Sub

    ''' <summary>
    ''' The dining-menu counterpart of LoadRecipesToGridQuick, working on DININGMENU, FGrid2,
    ''' GridMenuCollumn and CATEGORIESMENULINK. It makes no ingredient join, adds no GROUP BY and
    ''' does not retry: every exception is logged and also shown in a message box.
    ''' </summary>
    Public Sub LoadRecipeMenuToGridQuick(mOrder As String, mWhere As String, mWhereText As String, mWhereDeniedIngredients As String, mSelectedID As String, mInfoPanel As ToolStripStatusLabel, Optional mAloneCondition As String = "")
        Dim mCommandText As String = ""

        ' The status text is set before the connection test, unlike the recipe loader.
        FMain.FTInfo.Text = Lng("GLO00027") & "..."
        FMain.StatusStrip1.Refresh()

        NoShowSelectInformation = True

        If OpenSQLConnection("", False) = True Then
            Try
                Dim i As Integer = 0
                NoAutoChange = True

                mCommandText = "SELECT "
                ' Unlike the recipe loader, the column table is loaded inside the Try.
                If GridMenuCollumn Is Nothing Then LoadGridMenuField()
                For i = 0 To UBound(GridMenuCollumn) - 1
                    If GridMenuCollumn(i).mDbName <> "" Then
                        ' Each column is wrapped in TRIM unless both mWhereText and
                        ' mWhereDeniedIngredients are non-empty. mWhereDeniedIngredients is read
                        ' only here and never reaches the WHERE clause.
                        If mWhereText <> "" And mWhereDeniedIngredients <> "" Then
                            mCommandText = mCommandText & "" & GridMenuCollumn(i).mDbName & ", "
                        Else
                            mCommandText = mCommandText & "TRIM(" & GridMenuCollumn(i).mDbName & "), "
                        End If
                    End If
                Next
                mCommandText = RemoveLastSeparator(mCommandText, ", ")

                mCommandText = mCommandText & " FROM DININGMENU A"
                If mAloneCondition <> "" Then
                    FMain.FTHledejText2.Text = ""
                    FMain.FCSelf2.Checked = False
                    FMain.FCVerifing2.Checked = False
                    FMain.FCCheck2.Checked = False
                    FMain.FTHledejSubCategory2.Text = ""
                    mCommandText = mCommandText & " " & mAloneCondition
                Else
                    If InStr(LCase(mWhere), "c.rcategory_id") > 0 Then mCommandText = mCommandText & " INNER JOIN CATEGORIESMENULINK C ON C.ITEM_ID=A.RID"
                    If mWhereText <> "" Then
                        ' A leading "WHERE" (case-sensitive, first five characters) is cut off
                        ' because the text is wrapped in its own WHERE below. For example, "WHERE
                        ' A.rName LIKE 'x%'" becomes "A.rName LIKE 'x%'".
                        If Left(mWhereText, 5) = "WHERE" Then mWhereText = Trim(Right(mWhereText, Len(mWhereText) - 5))
                        mCommandText = mCommandText & " WHERE (" & mWhereText & ")"

                        If mWhere <> "" Then mCommandText = mCommandText & " AND (" & mWhere & ")"
                    Else
                        If mWhere <> "" Then mCommandText = mCommandText & " WHERE " & mWhere
                    End If

                    'uprava razeni pro rrating a rdifficulty
                    If InStr(LCase(mOrder), "a.rtime") > 0 Or InStr(LCase(mOrder), "a.rname") > 0 Or InStr(LCase(mOrder), "a.rrating") > 0 Or InStr(LCase(mOrder), "a.rdifficulty") > 0 Then
                        mOrder = ""
                    End If

                    If Trim(mOrder) <> "" Then mCommandText = mCommandText & " ORDER BY " & mOrder
                End If

                Dim adapter As New FirebirdSql.Data.FirebirdClient.FbDataAdapter()
                Dim dsBooks As New DataSet()
                Dim tblBooks As New DataTable()
                Dim mConnection As FirebirdSql.Data.FirebirdClient.FbConnection = myConnection

                ' Element 1 is the text after "DININGMENU A" (case-sensitive). It is stored
                ' trimmed in LastSelect(1) after a successful fill.
                Dim mPoleSQL() As String = Split(mCommandText, "DININGMENU A", , CompareMethod.Binary)

                ' Create table
                adapter.SelectCommand = New FirebirdSql.Data.FirebirdClient.FbCommand(mCommandText, mConnection)
                tblBooks.TableName = "DININGMENU"
                dsBooks.Tables.Add(tblBooks)

                ' Fill table
                FMain.FGrid2.CurrentCell = Nothing
                FMain.FGrid2.Columns.Clear()
                adapter.Fill(tblBooks)
                FMain.FGrid2.DataSource = tblBooks
                If UBound(mPoleSQL) > 0 Then LastSelect(1) = Trim(mPoleSQL(1))

                ' Headers are set before the check column goes in, so index i still matches
                ' GridMenuCollumn(i). The loop covers five columns, as the last entry has an empty
                ' mDbName.
                For i = 0 To UBound(GridMenuCollumn) - 1
                    FMain.FGrid2.Columns(i).HeaderText = GridMenuCollumn(i).mText
                    FMain.FGrid2.Columns(i).ReadOnly = True
                Next
                Dim checkColumn2 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()

                With checkColumn2
                    .Name = "MARK"
                    .HeaderText = ""
                    .CellTemplate = New DataGridViewCheckBoxCell()
                End With

                ' The layout after insertion is ID 0, MARK 1, name 2, time 3, rating 4, difficulty
                ' 5, which the widths and sort glyphs rely on.
                FMain.FGrid2.Columns.Insert(1, checkColumn2)

                LoadWidthGridMenu()

                mInfoPanel.Text = ShowCountRecords(True)
                Application.DoEvents()
                NoAutoChange = False

                Dim columnaOrder As SortOrder
                If App.DefaultRazeniSmer2 = "ASC" Then
                    columnaOrder = SortOrder.Ascending
                Else
                    columnaOrder = SortOrder.Descending
                End If
                ' App.DefaultRazeni2 is compared as stored, without upper-casing, so only
                ' upper-case values such as "A.RNAME" set a glyph.
                Select Case App.DefaultRazeni2
                    Case "A.RNAME"
                        FMain.FGrid2.Columns(2).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RTIME"
                        FMain.FGrid2.Columns(3).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RRATING"
                        FMain.FGrid2.Columns(4).HeaderCell.SortGlyphDirection = columnaOrder
                    Case "A.RDIFFICULTY"
                        FMain.FGrid2.Columns(5).HeaderCell.SortGlyphDirection = columnaOrder
                End Select

            Catch ex As Exception
                WriteErrorLog("SQL:" + vbCrLf & mCommandText + vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
                MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            End Try
            mCommandText = Nothing
        End If

        NoShowSelectInformation = False
    End Sub

    ''' <summary>
    ''' Fills a small grid with recipe IDs and names. mSQL2 supplies the rest of the statement from
    ''' FROM onward and must define the alias A. An editable grid gets unbound rows; any other grid
    ''' is bound to a DataTable.
    ''' </summary>
    Public Sub LoadSmallRecipesGrid(mGrid As DataGridView, mWidthCollumns As String, mSQL2 As String, Optional mEditableGrid As Boolean = False)
        If GridRecipeCollumn Is Nothing Then LoadGridRecipeField()
        Dim mPoleSQL As String = "SELECT "
        Dim mRowText() As String

        Dim i As Integer
        ' Only the first two column definitions, ID and name, are used, and both are wrapped in
        ' TRIM whatever their prefix, which gives "SELECT TRIM(A.RID), TRIM(A.rName)".
        For i = 0 To 1
            If GridRecipeCollumn(i).mDbName <> "" Then mPoleSQL = mPoleSQL & "TRIM(" & GridRecipeCollumn(i).mDbName & "), "
        Next
        mPoleSQL = RemoveLastSeparator(mPoleSQL, ", ")

        ' Guarantees a space between the column list and mSQL2.
        If Left(mSQL2, 1) <> " " Then mSQL2 = " " & mSQL2

        mPoleSQL = mPoleSQL & mSQL2

        ' Rows are added to the grid's existing columns, so an editable grid must already have at
        ' least two. The array is indexed (column, row), as the loop's use of its second dimension
        ' shows.
        If mEditableGrid = True Then
            Dim mRows(,) As String = SelectSQLArrayExpanded(mPoleSQL)

            mGrid.Rows.Clear()

            For i = 0 To UBound(mRows, 2)
                mRowText = {mRows(0, i), mRows(1, i)}
                mGrid.Rows.Add(mRowText)
            Next
        Else
            ' Create connection
            Dim adapter As New FirebirdSql.Data.FirebirdClient.FbDataAdapter()
            Dim dsBooks As New DataSet()
            Dim tblBooks As New DataTable()
            Dim mConnection As FirebirdSql.Data.FirebirdClient.FbConnection = myConnection

            ' Create table
            adapter.SelectCommand = New FirebirdSql.Data.FirebirdClient.FbCommand(mPoleSQL, mConnection)
            tblBooks.TableName = "Recipe"
            dsBooks.Tables.Add(tblBooks)

            ' Fill table
            mGrid.Columns.Clear()
            adapter.Fill(tblBooks)
            mGrid.DataSource = tblBooks

            ' The ID stays in the hidden column 0 for later look-ups, and the name column fills
            ' the grid less 20 pixels: a 300-pixel grid gives a 280-pixel column.
            mGrid.Columns(0).Visible = False
            mGrid.Columns(1).Width = mGrid.Width - 20
            mGrid.Columns(1).ReadOnly = True
            mGrid.Columns(1).HeaderText = Lng("MAI00103")
            ' Mono leaves the current cell, and with EditOnEnter its edit box, on the hidden ID column
            ' (.NET keeps it on a visible cell): it goes to the row's name, which opens no editor.
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso mGrid.CurrentCellAddress.X = 0 Then mGrid.CurrentCell = mGrid.CurrentRow.Cells(1)
        End If

        ' DoEvents lets the grid repaint before control returns, and NoAutoChange is lowered in
        ' both modes.
        Application.DoEvents()
        NoAutoChange = False
    End Sub

    Public Sub LoadSmallNutritionGrid(mGrid As DataGridView, mWidthCollumns As String, mSQL2 As String, Optional mEditableGrid As Boolean = False)
        ' mWidthCollumns is a comma-separated list of integer widths, one for each of the five
        ' bound columns, for example "150,60,60,60,60". With fewer entries the width loop below
        ' runs out of values.
        Dim mPole() As String = Split(mWidthCollumns, ",", , CompareMethod.Binary)
        ' The base text ends with a space, so mSQL2 can start directly with FROM.
        Dim mPoleSQL As String = "SELECT TRIM(rName), TRIM(RENERGY), TRIM(RPROTEIN), TRIM(RCARBOHYDRATE), TRIM(RFATS) "
        Dim mRowText() As String

        mPoleSQL = mPoleSQL & mSQL2

        ' In the editable mode each row gets the five selected values in SELECT order, added to
        ' the grid's existing columns.
        If mEditableGrid = True Then
            Dim mRows(,) As String = SelectSQLArrayExpanded(mPoleSQL)
            Dim i As Integer

            mGrid.Rows.Clear()

            For i = 0 To UBound(mRows, 2)
                mRowText = {mRows(0, i), mRows(1, i), mRows(2, i), mRows(3, i), mRows(4, i)}
                mGrid.Rows.Add(mRowText)
            Next
        Else
            Dim adapter As New FirebirdSql.Data.FirebirdClient.FbDataAdapter()
            Dim dsBooks As New DataSet()
            Dim tblBooks As New DataTable()
            Dim mConnection As FirebirdSql.Data.FirebirdClient.FbConnection = myConnection

            ' Create table
            adapter.SelectCommand = New FirebirdSql.Data.FirebirdClient.FbCommand(mPoleSQL, mConnection)
            tblBooks.TableName = "Nutrition"
            dsBooks.Tables.Add(tblBooks)

            ' Fill table
            mGrid.Columns.Clear()
            adapter.Fill(tblBooks)
            mGrid.DataSource = tblBooks

            Dim i As Integer
            ' Widths are applied before the check column is inserted, so mPole(0) sizes the name
            ' column. Every column after the name is right-aligned.
            For i = 0 To mGrid.Columns.Count() - 1
                mGrid.Columns(i).Width = CInt(mPole(i))
                mGrid.Columns(i).ReadOnly = True
                If i <> 0 Then mGrid.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

            Dim checkColumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()

            With checkColumn
                .Name = ""
                .Width = 30
                .ReadOnly = True
                .CellTemplate = New DataGridViewCheckBoxCell()
            End With

            ' The check column at index 0 moves the five data columns to 1 to 5, which the header
            ' lines below address.
            mGrid.Columns.Insert(0, checkColumn)
            ' Mono keeps the name's edit box, opened at the binding (EditOnEnter), over the check box
            ' column inserted before it; the edit is ended, as the name column is read-only.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then mGrid.EndEdit()

            mGrid.Columns(1).HeaderText = Lng("EDR00027")
            mGrid.Columns(2).HeaderText = Lng("EDR00075")
            mGrid.Columns(3).HeaderText = Lng("EDR00083")
            mGrid.Columns(4).HeaderText = Lng("EDR00084")
            mGrid.Columns(5).HeaderText = Lng("EDR00085")
        End If

        Application.DoEvents()
        NoAutoChange = False
    End Sub

    ''' <summary>
    ''' Checks the database file at start-up and records in App.AppDBRunUpdate what must happen
    ''' next: 0 means nothing, 1 means the database needs updating or can be loaded from data.dnk,
    ''' and 2 means neither. It returns False when the database cannot be opened, when no start file
    ''' is found, or when an exception occurs.
    ''' </summary>
    Public Function PripojeniTabulky() As Boolean
        PripojeniTabulky = True
        App.AppDBRunUpdate = 0
        Database = App.DBPath

        Try
            'nastaveni verze databaze
            ' > 342 pridavame index na tag
            ' > 350 pridavame index na tag
            ' > 370 editace prodejniho menu
            ' > 393 dataverze 393 = verze 393 a pozdeji
            ' > 406 svetove rekordy v behu
            ' > 415 svetove rekordy v cyklistika
            ' > 422 system nastaveni pro jizni lidove recepty
            ' > 424 prevod uzivatelu (zmena system settings)
            ' > 431 nacteni nove verze
            App.DataVersion = 431
            ' Admins skip every check. With the flag still at 0, the final block below opens the
            ' connection directly.
            If App.EKAdmin = True Then
                'nechceme testovat
            Else
                If System.IO.File.Exists(App.DBPath) = True Then
                    If OpenSQLConnection("", False) = True Then
                        ' An existing database that IsUpdatedDatabase does not accept sets the
                        ' flag to 1, and the final open below is then skipped.
                        If IsUpdatedDatabase() = False Then
                            App.AppDBRunUpdate = 1
                        End If
                    Else
                        ' The Firebird error code chooses the message. Each path calls
                        ' Application.Exit, which only requests shutdown and returns, so execution
                        ' carries on and the function returns False.
                        Select Case DBErrorCode
                            Case 335544344
                                MessageBox.Show(Lng("DAT00045") + "!" + vbCrLf + "------------------------------" + vbCrLf + Lng("DTB00014") + ": " + Database + vbCrLf + vbCrLf + Lng("ERR00011") + ":" + vbCrLf + DBErrorText + vbCrLf + "------------------------------" + vbCrLf + vbCrLf + Lng("DAT00032") + "." + vbCrLf + Lng("ERR00028") + ".", Lng("DAT00031"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Application.Exit()
                            Case 335544323
                                Dim mText As String = ""
                                ' The whole file is read as text, but only its first 19 characters
                                ' are checked for "Standard Jet DB", which selects one of two
                                ' messages.
                                mText = My.Computer.FileSystem.ReadAllText(Database, EncodeWin)
                                mText = Left(mText, 19)
                                If InStr(mText, "Standard Jet DB") > 0 Then
                                    MsgBox(Lng("DAT00026") + "!" + vbCrLf + vbCrLf + DBErrorText + vbCrLf + vbCrLf + Lng("GLO00034") + ": " + vbCrLf + Lng("DAT00027") + "." + vbCrLf + vbCrLf + Lng("ERR00028") + ".", MsgBoxStyle.Critical, Lng("DAT00014"))
                                    Application.Exit()
                                Else
                                    MsgBox(Lng("DAT00033") + ": " + Database + vbCrLf + vbCrLf + DBErrorText + vbCrLf + vbCrLf + Lng("GLO00034") + ": " + vbCrLf + Lng("DAT00034") + "." + vbCrLf + vbCrLf + Lng("ERR00028") + ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                                    Application.Exit()
                                End If
                            Case 335544352
                                MsgBox(Lng("DAT00036") + ": " + Database + vbCrLf + vbCrLf + DBErrorText + vbCrLf + vbCrLf + Lng("GLO00034") + ": " + vbCrLf + Lng("DAT00037") + "." + vbCrLf + vbCrLf + Lng("ERR00028") + ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                                Application.Exit()
                            Case Else
                                MsgBox(Lng("DAT00035") + ": " + Database + vbCrLf + vbCrLf + DBErrorText + vbCrLf + "(" & DBErrorCode & ")" + vbCrLf + vbCrLf + Lng("GLO00034") + ": " + vbCrLf + Lng("GLO00035") + "." + vbCrLf + vbCrLf + Lng("ERR00028") + ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                                Application.Exit()
                        End Select
                        PripojeniTabulky = False
                    End If
                Else
                    'mozna nahrani nove database
                    If System.IO.File.Exists(App.Path + "\data.dnk") = True Then
                        App.AppDBRunUpdate = 1
                    Else
                        App.AppDBRunUpdate = 2
                        If System.IO.File.Exists(App.Path + "\data.int") = True Then
                        Else
                            MsgBox(Lng("ERR00025") & "!" & vbCrLf & Lng("ERR00028") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                            PripojeniTabulky = False
                        End If
                    End If
                End If
            End If

            ' With a pending update (flag 1 or 2) this open is skipped. Admins and an up-to-date
            ' database reach it with the flag at 0.
            If Database <> "" And App.AppDBRunUpdate = 0 Then
                OpenSQLConnection("", False)
            End If
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            PripojeniTabulky = False
        End Try
    End Function

    ''' <summary>
    ''' Acts only on links that start with "elbeviosite:", a case-sensitive 12-character prefix, and
    ''' ignores all others. Fixed action names are matched in lower case. Actions that carry a value
    ''' fall to Case Else, where the value keeps its original case. Any exception is logged.
    ''' </summary>
    Public Sub mNavigateHtml(mURL As String, Optional mWebBrowser As WebBrowser = Nothing)
        Try
            If Left(mURL, 12) = "elbeviosite:" Then
                ' For example, "elbeviosite:OpenTips" yields "opentips".
                Dim mAkce As String = LCase(Right(mURL, Len(mURL) - 12))
                Select Case mAkce
                    Case "opennewrecipe"
                        mNewRecipe()
                    Case "opennewmenu"
                        mNewMenu()
                    Case "openshowrecipes"
                        FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages("FTabRecipes")
                    Case "openshowmenu"
                        FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages("FTabMenu")
                    Case "opentips"
                        FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages("FTabTips")
                    Case "opensettings"
                        FSettings.ShowDialog(FMain)
                    Case "opensettings1"
                        With FSettings
                            .TabControl2.SelectTab(5)
                            .ShowDialog(FMain)
                        End With
                    Case "openimportrecipepackages"
                        FImportPackageRecipes.ShowDialog()
                    Case "openstatistic"
                        OtherPreviewHtm(1)
                        PreviewHtml(1) = eTemplateStatistic(OtherTemplatePreviewHtml(1))
                        FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages("FTabWww")
                        FMain.FHtmlWww.DocumentText = PreviewHtml(1)
                    Case "openvideohelp"
                        FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages("FTabHelp")
                        FMain.FHtmlHelp.Navigate("http://www.recipes-site.example/videohelp.php")
                    Case "openbmi"
                        FBMI.ShowDialog(FMain)
                    Case "openalcoholtest"
                        FAlcoholTest.ShowDialog(FMain)
                    Case "openblob"
                        If App.OnlineRunning = True Then
                            FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages.Item("FTabWww")
                            FMain.FHtmlWww.Navigate("http://www.recipes-site.example/diskuse/chyby-a-problemy")
                        Else
                            MsgBox(Lng("ERR00033") & "!" & vbCrLf & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
                        End If
                    Case "openshoppinglist"
                        FShoppingList.ShowDialog(FMain)
                    ' The bare prefix with nothing after it opens the project web site through the
                    ' system's default handler.
                    Case ""
                        System.Diagnostics.Process.Start("http://www.recipes-site.example")
                    Case "openecka"
                        FEcka.ShowDialog(FMain)
                    Case "openminutka"
                        mRunFile("melreVioTimer.exe")
                    Case "opensearch"
                        With FMassCorrection
                            .FIsMenu.Checked = False
                            .FIsSearch.Checked = True
                            .ShowDialog()
                        End With
                    Case "opensearchmenu"
                        With FMassCorrection
                            .FIsMenu.Checked = True
                            .FIsSearch.Checked = True
                            .ShowDialog()
                        End With
                    Case "openactivation"
                        FActivate.ShowDialog(FMain)
                    Case "opencallendar"
                        FCallendar.ShowDialog(FMain)
                    Case "opencallendartoday"
                        With FCallendar
                            .MonthCalendar1.SetDate(Now)
                            .TabControl1.SelectTab(0)
                            .ShowDialog(FMain)
                        End With
                    Case "opencallendarthisweek"
                        With FCallendar
                            .MonthCalendar1.SetDate(Now)
                            .TabControl1.SelectTab(1)
                            .ShowDialog(FMain)
                        End With
                    Case "opencallendarnextweek"
                        With FCallendar
                            ' Next week's date is the integer form of today plus 7, converted back
                            ' to a date before the week tab is selected.
                            .MonthCalendar1.SetDate(CDate(eIntegerToDate(eDateToInteger(Now) + 7)))
                            .TabControl1.SelectTab(1)
                            .ShowDialog(FMain)
                        End With
                    Case "openfoldernewrecipes"
                        Process.Start("explorer.exe", App.PathApplicationData & "\NewRecipes")
                    Case "openfoldertemplates"
                        Process.Start("explorer.exe", App.PathApplicationData & "\Templates")
                    Case Else
                        ' Mid from position 13 reads just past the prefix, and Right(len - N)
                        ' takes the value, where N is 12 plus the length of the action name. For
                        ' example, "elbeviosite:openwww-page" gives Mid(13, 8) = "openwww-" and
                        ' Right(len - 20) = "page".
                        If LCase(Mid(mURL, 13, 8)) = "openwww-" Then
                            FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages.Item("FTabWww")
                            FMain.FHtmlWww.Navigate(Right(mURL, Len(mURL) - 20))
                        ElseIf LCase(Mid(mURL, 13, 16)) = "externalopenwww-" Then
                            Dim mExternalUri As Uri = Nothing
                            ' Only absolute http or https addresses are handed to the shell;
                            ' anything else is ignored.
                            If Uri.TryCreate(Right(mURL, Len(mURL) - 28), UriKind.Absolute, mExternalUri) AndAlso (mExternalUri.Scheme = Uri.UriSchemeHttp OrElse mExternalUri.Scheme = Uri.UriSchemeHttps) Then
                                Process.Start(mExternalUri.AbsoluteUri)
                            End If
                        ElseIf LCase(Mid(mURL, 13, 11)) = "openrecipe=" Then
                            ' The value is "ID&fallback". For example,
                            ' "elbeviosite:openrecipe=57&page" gives "57" and "page". A local
                            ' recipe 57 (count "1") opens in the full view. Otherwise the passed
                            ' browser, if any, goes to the second part.
                            Dim mLinkParts() As String = Split(Right(mURL, Len(mURL) - 23), "&", , CompareMethod.Binary)
                            If mLinkParts(0) <> "" Then
                                If SelectSQL("SELECT Count(*) FROM Recipe Where rID =" & SaveField(mLinkParts(0), 0)) = "1" Then
                                    ShowFullRecipe(mLinkParts(0))
                                Else
                                    If UBound(mLinkParts) > 0 And mWebBrowser IsNot Nothing Then
                                        mWebBrowser.Navigate(mLinkParts(1))
                                    End If
                                End If
                            End If
                        ElseIf LCase(Mid(mURL, 13, 11)) = "editrecipe=" Then
                            Dim mID As String = Right(mURL, Len(mURL) - 23)
                            If mID <> "" Then
                                ' The recipe is loaded first, and its ID is placed in the editor
                                ' before the dialog opens.
                                NacteniReceptuQuick(mID)
                                ConvertCashRecipe = False
                                With FEditRecipe
                                    .FID.Text = mID
                                    .ShowDialog()
                                End With
                            End If
                        ElseIf LCase(Mid(mURL, 13, 12)) = "printrecipe=" Then
                            Dim mID As String = Right(mURL, Len(mURL) - 24)
                            If mID <> "" Then
                                ' The shared selection is replaced by this single ID, so the print
                                ' and shopping-list actions cover only this recipe.
                                ReDim SelectedIds(0)
                                SelectedIds(0) = mID
                                PrintRecipeMenu("", False)
                            End If
                        ElseIf LCase(Mid(mURL, 13, 18)) = "addtoshoppinglist=" Then
                            Dim mID As String = Right(mURL, Len(mURL) - 30)
                            If mID <> "" Then
                                ReDim SelectedIds(0)
                                SelectedIds(0) = mID
                                mAddRecipesToShoppingList(SelectedIds, True)
                            End If
                        ElseIf LCase(Mid(mURL, 13, 20)) = "openrecipecondition=" Then
                            Dim mID As String = Right(mURL, Len(mURL) - 32)
                            If mID <> "" Then
                                ' The condition is URL-decoded and each ´ becomes an apostrophe,
                                ' so a link can carry quoted SQL. It is appended after "FROM
                                ' Recipe A", so it must bring its own WHERE.
                                mID = ReplacedString(System.Web.HttpUtility.UrlDecode(mID), "´", "'")
                                App.AppRedyUserAction = False
                                NoAutoChangePreview = True
                                FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages("FTabRecipes")
                                App.AppRedyUserAction = False
                                ' The tree's first node is selected before the grid is loaded with
                                ' the alone condition.
                                FMain.FStrom.SelectedNode = FMain.FStrom.Nodes(0)
                                LoadRecipesToGridQuick("", "", "", "", "", FMain.FTInfo, mID)
                                NoAutoChangePreview = False
                                App.AppRedyUserAction = True
                            End If
                        ElseIf LCase(Mid(mURL, 13, 18)) = "openmenucondition=" Then
                            Dim mID As String = Right(mURL, Len(mURL) - 30)
                            If mID <> "" Then
                                mID = ReplacedString(System.Web.HttpUtility.UrlDecode(mID), "´", "'")
                                App.AppRedyUserAction = False
                                NoAutoChangePreview = True
                                FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages("FTabMenu")
                                ' Loads the menu grid in the alone mode, so the menu search
                                ' controls are cleared.
                                LoadRecipeMenuToGridQuick("", "", "", "", "", FMain.FTInfo, mID)
                                NoAutoChangePreview = False
                                App.AppRedyUserAction = True
                            End If
                        ElseIf LCase(Mid(mURL, 13, 9)) = "openhelp=" Then
                            Dim mID As String = Right(mURL, Len(mURL) - 21)
                            If mID <> "" Then
                                FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages.Item("FTabHelp")
                                ' Opens a local page from the Html folder under App.Path: the
                                ' value plus ".htm".
                                FMain.FHtmlHelp.Navigate(Main.App.Path + "\Html\" + mID + ".htm")
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Links the tags in mNewTag to a recipe or menu. New tag texts are created as it goes. By
    ''' default the record's old links of that type are deleted first; with mNoDeleteTag they are
    ''' kept and only missing links are added. An empty mRecipeID does nothing.
    ''' </summary>
    Public Sub TagsActualize(mRecipeID As String, mNewTag() As String, Optional mIsMenu As Boolean = False, Optional mNoDeleteTag As Boolean = False)
        Dim mTagID As String
        Dim mT As String
        Dim i As Integer
        Dim mIsMenuNum As Integer
        ' rTypeLink tells the two kinds of link apart: 1 for a menu, 0 for a recipe.
        If mIsMenu = True Then mIsMenuNum = 1 Else mIsMenuNum = 0

        If mRecipeID <> "" Then
            ' Apostrophes in the ID are doubled so that it fits inside the quoted SQL literal.
            If mNoDeleteTag = False Then ExecuteSQL("DELETE FROM TAGSLINK WHERE RLINK_ID = '" & Replace(mRecipeID, "'", "''") & "' AND RTYPELINK = " & mIsMenuNum, False)
            'pridani novych hodnot do databaze a ziskani jejich id
            For i = 0 To UBound(mNewTag)
                ' Each tag is trimmed in place, so the caller's array is changed too.
                mNewTag(i) = Trim(mNewTag(i))
                If Trim(mNewTag(i)) <> "" Then
                    mTagID = SelectSQL("SELECT rID FROM TAGS WHERE rText = " & SaveField(mNewTag(i), 0))
                    If mTagID = "" Then
                        ' A new tag takes the highest ID plus one: a max of "41" gives 42.
                        mTagID = SelectSQL("SELECT max(rID) FROM TAGS")
                        mTagID = mCInt(mTagID) + 1
                        ' The link is written only when inserting the new tag returned "OK".
                        If ExecuteSQL("INSERT INTO TAGS (rID, rText) VALUES (" & mTagID & ", " & SaveField(mNewTag(i), 0) & ")", False) = "OK" Then
                            ExecuteSQL("INSERT INTO TAGSLINK (rTag_ID, rLink_ID, rTypeLink) VALUES (" & mTagID & ",'" & Replace(mRecipeID, "'", "''") & "'," & mIsMenuNum & ")", False)
                        End If
                    ElseIf mNoDeleteTag = True Then
                        'pokud se nema mazat puvodni stav
                        mT = SelectSQL("SELECT count(*) FROM TAGSLINK where rTag_ID = " & mTagID & " AND rLink_ID = '" & Replace(mRecipeID, "'", "''") & "' AND rTypeLink = " & mIsMenuNum)
                        ' In the keep mode the link is added only if this tag, record and type are
                        ' not yet linked, so no second identical row appears.
                        If mT = "0" Then
                            ExecuteSQL("INSERT INTO TAGSLINK (rTag_ID, rLink_ID, rTypeLink) VALUES (" & mTagID & ",'" & Replace(mRecipeID, "'", "''") & "'," & mIsMenuNum & ")", False)
                        End If
                    Else
                        ' In the replace mode this record's links were just deleted, so the link
                        ' is inserted without a check.
                        ExecuteSQL("INSERT INTO TAGSLINK (rTag_ID, rLink_ID, rTypeLink) VALUES (" & mTagID & ",'" & Replace(mRecipeID, "'", "''") & "'," & mIsMenuNum & ")", False)
                    End If
                End If
            Next
            ' Runs after every update, so tags left without links by the delete above are removed.
            OptimalizeTags()
        End If
    End Sub

    ''' <summary>
    ''' Links categories to a recipe or menu and chooses one of four tables by mIsMenu and
    ''' mAdminRun. Entries may be IDs or names. An admin run never deletes and writes mReditID into
    ''' REDITID on each row. An empty mRecipeID does nothing.
    ''' </summary>
    Public Sub CategoryActualize(mRecipeID As String, mNewCategory() As String, Optional mIsMenu As Boolean = False, Optional mNoDeleteOldCategories As Boolean = False, Optional mAdminRun As Boolean = False, Optional mReditID As String = "")
        Dim i As Integer
        Dim mTable As String
        Dim mANameField As String = ""
        Dim mANameFieldValue As String = ""
        If mIsMenu Then
            If mAdminRun = True Then
                mTable = "ADMIN_CATEGORIESMENULINK_EDITS"
            Else
                mTable = "CATEGORIESMENULINK"
            End If
        Else
            If mAdminRun = True Then
                mTable = "ADMIN_CATEGORIESLINK_EDITS"
            Else
                mTable = "CATEGORIESLINK"
            End If
        End If
        If mAdminRun = True Then
            mNoDeleteOldCategories = True
            mANameField = ", REDITID"
            mANameFieldValue = ", " & SaveField(mReditID, 1)
        End If

        If mRecipeID <> "" Then
            If mNoDeleteOldCategories = False Then ExecuteSQL("DELETE FROM " & mTable & " WHERE ITEM_ID = '" & Replace(mRecipeID, "'", "''") & "'", False)

            'pridani novych hodnot do databaze a ziskani jejich id
            For i = 0 To UBound(mNewCategory)
                ' A non-numeric entry is a name. It is replaced in the caller's array by its ID
                ' from eCategoryToID, and an entry that comes back empty is skipped. "12" is kept
                ' as it is.
                If IsNumeric(mNewCategory(i)) = False Then
                    mNewCategory(i) = eCategoryToID(mNewCategory(i), mIsMenu)
                End If
                If mNewCategory(i) <> "" Then
                    ExecuteSQL("INSERT INTO " & mTable & " (RCATEGORY_ID, ITEM_ID" & mANameField & ") VALUES (" & mNewCategory(i) & ", " & SaveField(mRecipeID, 0) & mANameFieldValue & ")", False)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the children of the tree's "Tags" node from the TAGS table, one node per tag in
    ''' text order, each holding a filter condition in its Tag.
    ''' </summary>
    Public Sub ActualizeTreeTag_nepouzivat()
        Dim ToFind() As String = New String(1) {}
        If FMain.FStrom.Nodes("Tags") Is Nothing = False Then
            FMain.FStrom.Nodes("Tags").Nodes.Clear()
            Dim mArray() As String = SelectSQLArray("SELECT rText FROM Tags ORDER BY rText ASC")
            If UBound(mArray) >= 0 Then
                Dim ZNode(0) As TreeNode
                For i As Integer = 0 To UBound(mArray)
                    ' Nodes are added under the key "Tag" & i and read back as "tag" & i.
                    ' TreeNodeCollection key lookup ignores case, so both name the same node.
                    FMain.FStrom.Nodes("Tags").Nodes.Add("Tag" & i, mArray(i), 13, 13)
                    ' The condition matches the tag text anywhere in the comma-separated A.rTag.
                    ' For a tag "soup" it matches "soup", "soup,fish", "fish,soup" and "a,soup,b".
                    FMain.FStrom.Nodes("Tags").Nodes("tag" & i).Tag = "A.rTag = '" & mArray(i) & "' OR A.rTag LIKE '%" & mArray(i) & ",%' OR A.rTag LIKE '%," & mArray(i) & "%' OR A.rTag LIKE '%," & mArray(i) & ",%'"
                Next
            End If
            FMain.FStrom2 = FMain.FStrom
        End If
    End Sub

    ''' <summary>
    ''' Deletes every tag that no TAGSLINK row points to, whichever type of link it had.
    ''' </summary>
    Public Sub OptimalizeTags()
        ExecuteSQL("DELETE FROM TAGS WHERE RID NOT IN (SELECT rTag_ID FROM TAGSLINK)", False)
    End Sub

    ''' <summary>
    ''' Opens the recipe in the FView dialog. An online recipe loads its stored address prefixed
    ''' with the http scheme; any other recipe is rendered into PreviewHtml slot 2. An empty ID does
    ''' nothing.
    ''' </summary>
    Public Sub ShowFullRecipe(ByVal mIDRecipe As String)
        If mIDRecipe <> "" Then
            With FView
                If SelectSQL("SELECT rIsOnlineRecipe FROM Recipe WHERE rID =" & SaveField(mIDRecipe, "0")) = "1" Then
                    .FHtml.Navigate("http://" & SelectSQL("SELECT rWww FROM Recipe WHERE rID =" & SaveField(mIDRecipe, "0")))
                Else
                    RecipePreviewHtm(mIDRecipe, 2)
                    .FHtml.DocumentText = PreviewHtml(2)
                End If
                .Text_ID.Text = mIDRecipe
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Appends one line, the current time, " - " and mText, to timestamp.log in the application
    ''' data folder, using EncodeWin.
    ''' </summary>
    Public Sub DebugTimeStamps(mText As String)
        Dim mC As DateTime = Now
        My.Computer.FileSystem.WriteAllText("" & App.PathApplicationData & "\timestamp.log", "" & mC & " - " & mText & vbNewLine, True, EncodeWin)
    End Sub

    ''' <summary>
    ''' Builds the row-count text for the status bar. The recipe grid takes its trailing word from
    ''' mConvertWord as well, with the count and three text keys, while the menu grid always uses
    ''' the word for MAI00200.
    ''' </summary>
    Public Function ShowCountRecords(Optional mIsMenu As Boolean = False) As String
        If mIsMenu Then
            Return "" & mConvertWord(FMain.FGrid2.Rows.Count, "MAI00212", "MAI00213", "MAI00143") & " " & FMain.FGrid2.Rows.Count & " " & LCase(Lng("MAI00200"))
        Else
            Return "" & mConvertWord(FMain.FGrid.Rows.Count, "MAI00212", "MAI00213", "MAI00143") & " " & FMain.FGrid.Rows.Count & " " & LCase(mConvertWord(FMain.FGrid.Rows.Count, "MAI00146", "MAI00145", "MAI00144"))
        End If
    End Function

    ''' <summary>
    ''' Shows the preview of the current row's record on the active tab: the recipe tab uses
    ''' FHtmlRecipe and the menu tab uses FHtmlMenu. Errors are logged.
    ''' </summary>
    Public Sub mShowRecipeDetail()
        Dim mRowID As String
        Try
            Dim i As Integer = 0
            If FMain.TabControl1.TabPages(FMain.TabControl1.SelectedIndex).Name = "FTabMenu" Then
                ' Finds the column whose header is "ID". The column tables give column 0 that
                ' header, so the loop normally stops at 0.
                For i = 0 To FMain.FGrid2.Columns.Count - 1
                    If FMain.FGrid2.Columns(i).HeaderText = "ID" Then
                        Exit For
                    End If
                Next
                'pokud radek tak id kterym jsem kliknul....jinak prvni na gridu
                If FMain.FGrid2.CurrentRow Is Nothing = False Then
                    mGridRowIndex = FMain.FGrid2.CurrentRow.Index
                    mRowID = FMain.FGrid2.Item(i, mGridRowIndex).Value
                Else
                    If FMain.FGrid2.RowCount > 0 Then
                        mRowID = FMain.FGrid2.Item(i, 0).Value
                    Else
                        mRowID = "0"
                    End If
                End If
            ElseIf FMain.TabControl1.TabPages(FMain.TabControl1.SelectedIndex).Name = "FTabRecipes" Then
                For i = 0 To FMain.FGrid.Columns.Count - 1
                    If FMain.FGrid.Columns(i).HeaderText = "ID" Then
                        Exit For
                    End If
                Next
                'pokud radek tak id kterym jsem kliknul....jinak prvni na gridu
                If FMain.FGrid.CurrentRow Is Nothing = False Then
                    mGridRowIndex = FMain.FGrid.CurrentRow.Index
                    mRowID = FMain.FGrid.Item(i, mGridRowIndex).Value
                Else
                    If FMain.FGrid.RowCount > 0 Then
                        mRowID = FMain.FGrid.Item(i, 0).Value
                    Else
                        mRowID = "0"
                    End If
                End If
            Else
                mRowID = "0"
            End If

            If mRowID <> "0" Then
                ' PreviewHtmlID holds the last rendered ID, so choosing the same row again does
                ' not render it a second time.
                If mRowID <> PreviewHtmlID Then
                    If FMain.TabControl1.TabPages(FMain.TabControl1.SelectedIndex).Name = "FTabRecipes" Then
                        ' An online recipe loads its stored address in the browser. Any other
                        ' recipe is rendered into slot 1, while the menu tab always renders into
                        ' slot 7.
                        If SelectSQL("SELECT rIsOnlineRecipe FROM Recipe WHERE rID =" & SaveField(mRowID, "0")) = "1" Then
                            FMain.FHtmlRecipe.Navigate("http://" & SelectSQL("SELECT rWww FROM Recipe WHERE rID =" & SaveField(mRowID, "0")))
                        Else
                            RecipePreviewHtm(mRowID, 1)
                            FMain.FHtmlRecipe.DocumentText = PreviewHtml(1)
                        End If
                    Else
                        RecipePreviewHtm(mRowID, 7)
                        FMain.FHtmlMenu.DocumentText = PreviewHtml(7)
                    End If
                    PreviewHtmlID = mRowID
                End If
            End If
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Defines the eight recipe grid columns: header text, SQL expression and width as a percentage
    ''' of the grid width. Entry 7 has an empty expression, so it never enters the SELECT.
    ''' </summary>
    Public Sub LoadGridRecipeField()
        ReDim GridRecipeCollumn(7)
        Dim i As Integer = 0
        Dim mPoleSirek() As String

        ' The setting holds percentages separated by "|", with comma decimals as in the default. A
        ' first value above 15 is taken as a different format, and the defaults are used instead:
        ' for example, a stored "30|..." falls back.
        Dim mWidthCells As String = NactiNastaveni("eWidthCells", "0,84746|2,40113|38,13559|8,61582|10,31073|9,46328|15,25424|10,16949")
        mPoleSirek = Split(mWidthCells, "|", , CompareMethod.Binary)
        If mCDbl(mPoleSirek(0)) > 15 Then
            'pokud je > 15 tak nesedi format nastaveni
            mPoleSirek = Split("0,84746|2,40113|38,13559|8,61582|10,31073|9,46328|15,25424|10,16949", "|", , CompareMethod.Binary)
        End If
        ' The loop leaves after index 7, so any extra entries are ignored. A shorter list leaves
        ' the later widths at 0, since ReDim has just reset the array.
        For i = 0 To UBound(mPoleSirek)
            GridRecipeCollumn(i).mWidth = mCDbl(mPoleSirek(i))
            If i <> 7 Then
            Else
                Exit For
            End If
        Next
        GridRecipeCollumn(0).mText = "ID"                   '"ID"
        GridRecipeCollumn(1).mText = Lng("MAI00104")        '"Nazev"
        GridRecipeCollumn(2).mText = Lng("MAI00216")        '"Cas"
        GridRecipeCollumn(3).mText = Lng("MAI00114")        '"Hodnoceni"
        GridRecipeCollumn(4).mText = Lng("MAI00106")        '"Narocnost"
        GridRecipeCollumn(5).mText = Lng("MAI00107")        '"****"
        GridRecipeCollumn(6).mText = Lng("MAI00109")        '"Domaci"
        GridRecipeCollumn(7).mText = ""                     '"Systémový"
        ' The iif expressions show a stored '0' as an empty cell and turn the media flag 1 into
        ' "X".
        GridRecipeCollumn(0).mDbName = "A.RID"
        GridRecipeCollumn(1).mDbName = "A.rName"            '"Nazev"
        GridRecipeCollumn(2).mDbName = "iif( A.rTime = '0', '', A.rTime )"       '"Cas"
        GridRecipeCollumn(3).mDbName = "iif( A.RRATING = '0', '', A.RRATING )"   '"RB1"
        GridRecipeCollumn(4).mDbName = "iif( A.RDIFFICULTY = '0', '', A.RDIFFICULTY )"   '"rDifficultyRB1"
        GridRecipeCollumn(5).mDbName = "A.rAuthor"        '"Autor"
        GridRecipeCollumn(6).mDbName = "iif( A.RISMEDIAINCLUDE = 1, 'X', '' )"        '"domaci"
        GridRecipeCollumn(7).mDbName = ""      '"rSystem"
    End Sub

    ''' <summary>
    ''' Sizes FGrid's columns by position as percentages of the grid width. For example, an
    ''' 800-pixel grid and 38.13559 give 305.08, stored as 305, and no column goes below its
    ''' MinimumWidth. The loop stops at the grid's last column. Entry 2's percentage lands on the
    ''' name column, because MARK now sits at index 1.
    ''' </summary>
    Public Sub LoadWidthGridRecipe()
        Dim i As Integer = 0
        App.AppRedyUserAction = False

        For i = 0 To (UBound(GridRecipeCollumn))
            If (i > (FMain.FGrid.ColumnCount - 1)) Then Exit For
            ' A width below the column's minimum becomes the minimum, as .NET does (Mono throws).
            FMain.FGrid.Columns(i).Width = Math.Max(FMain.FGrid.Columns(i).MinimumWidth, FMain.FGrid.Width * (GridRecipeCollumn(i).mWidth / 100))
        Next

        ' The MARK column is then fixed at 30 pixels, and the ID column is hidden whatever its
        ' percentage.
        FMain.FGrid.Columns(1).Width = 30
        FMain.FGrid.Columns(0).Visible = False
        ' Mono leaves the current cell, and with EditOnEnter its edit box, on the hidden ID column
        ' (.NET keeps it on a visible cell): it goes to the row's name, which opens no editor.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso FMain.FGrid.CurrentCellAddress.X = 0 Then FMain.FGrid.CurrentCell = FMain.FGrid.CurrentRow.Cells(2)

        App.AppRedyUserAction = True
    End Sub

    ''' <summary>
    ''' Defines the six menu grid columns in the same way as LoadGridRecipeField. The last entry's
    ''' expression is empty, so five columns are selected.
    ''' </summary>
    Public Sub LoadGridMenuField()
        ReDim GridMenuCollumn(5)
        Dim i As Integer = 0
        Dim mPoleSirek() As String

        ' Six "|"-separated percentages with comma decimals. A first value above 15 falls back to
        ' the defaults.
        Dim mWidthCells As String = NactiNastaveni("eWidthMenuCells", "8,27389|4,2796|63,48074|8,5592|10,12839|9,55777")
        mPoleSirek = Split(mWidthCells, "|", , CompareMethod.Binary)
        If mCDbl(mPoleSirek(0)) > 15 Then
            'pokud je > 15 tak nesedi format nastaveni
            mPoleSirek = Split("8,27389|4,2796|63,48074|8,5592|10,12839|9,55777", "|", , CompareMethod.Binary)
        End If
        ' Stops after index 5. Missing entries keep the width 0 set by ReDim.
        For i = 0 To UBound(mPoleSirek)
            GridMenuCollumn(i).mWidth = mCDbl(mPoleSirek(i))
            If i <> 5 Then
            Else
                Exit For
            End If
        Next
        GridMenuCollumn(0).mText = "ID"                   '"ID"
        GridMenuCollumn(1).mText = Lng("MAI00104")        '"Nazev"
        GridMenuCollumn(2).mText = Lng("MAI00216")        '"Cas"
        GridMenuCollumn(3).mText = Lng("MAI00114")        '"Hodnoceni"
        GridMenuCollumn(4).mText = Lng("MAI00106")        '"Narocnost"
        GridMenuCollumn(5).mText = ""                     '"Systémový"
        GridMenuCollumn(0).mDbName = "A.RID"
        GridMenuCollumn(1).mDbName = "A.rName"            '"Nazev"
        GridMenuCollumn(2).mDbName = "iif( A.rTime = '0', '', A.rTime )"       '"Cas"
        GridMenuCollumn(3).mDbName = "iif( A.RRATING = '0', '', A.RRATING )"   '"RB1"
        GridMenuCollumn(4).mDbName = "iif( A.RDIFFICULTY = '0', '', A.RDIFFICULTY )"    '"rDifficultyRB1"
        GridMenuCollumn(5).mDbName = ""      '"rSystem"
    End Sub

    ''' <summary>
    ''' Sizes FGrid2 like LoadWidthGridRecipe does FGrid. With the default 63.48074, a 600-pixel
    ''' grid gives a 381-pixel name column (380.88 rounded).
    ''' </summary>
    Public Sub LoadWidthGridMenu()
        Dim i As Integer = 0
        App.AppRedyUserAction = False

        For i = 0 To (UBound(GridMenuCollumn))
            If (i > (FMain.FGrid2.ColumnCount - 1)) Then Exit For
            ' A width below the column's minimum becomes the minimum, as .NET does (Mono throws).
            FMain.FGrid2.Columns(i).Width = Math.Max(FMain.FGrid2.Columns(i).MinimumWidth, FMain.FGrid2.Width * (GridMenuCollumn(i).mWidth / 100))
        Next

        ' As in the recipe grid, MARK is fixed at 30 pixels and the ID column is hidden.
        FMain.FGrid2.Columns(1).Width = 30
        FMain.FGrid2.Columns(0).Visible = False
        ' Mono leaves the current cell, and with EditOnEnter its edit box, on the hidden ID column
        ' (.NET keeps it on a visible cell): it goes to the row's name, which opens no editor.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso FMain.FGrid2.CurrentCellAddress.X = 0 Then FMain.FGrid2.CurrentCell = FMain.FGrid2.CurrentRow.Cells(2)

        App.AppRedyUserAction = True
    End Sub

End Module
