''' <summary>
''' Keeps named shopping lists in two tables: ShoppingList holds one header per list (rID, rName),
''' and ShoppingListRows holds its items, tied by rParent_ID and ordered by rOrder. Choosing a name
''' in the Text_name combo loads that list's rows into FGridIngredients, with each row's database
''' rID kept in column 9. Grid edits set mIsEdited, and SaveChangesRow then writes the row back: it
''' updates when column 9 holds an id and inserts under a fresh id otherwise. Menu handlers create,
''' copy, rename and delete whole lists; toolbar and key handlers add, edit, reorder, delete and
''' clear rows. Most database handlers find the list's rID by looking up Text_name.Text, so they
''' depend on names being unique, which the new, rename and copy handlers check before writing.
''' </summary>
Public Class FShoppingList
    ''' <summary>
    ''' Dirty flag for the grid. The CellValueChanged handler and the two move methods set it, and
    ''' SaveChangesRow writes only while it is True and clears it after writing, so one change gives
    ''' at most one database write.
    ''' </summary>
    Public mIsEdited As Boolean

    Private Sub FShoppingList_Load(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles MyBase.Load

        ' Localises the form and the context menu only while the caption equals this literal. Each
        ' menu item's caption comes from Lng, using the item's Tag as the key.
        If Text = "_Nakupni listek" Then
            Functions.LokalForm(Me)

            Me.menu_new.Text = Functions.Lng(Me.menu_new.Tag)
            Me.menu_copy.Text = Functions.Lng(Me.menu_copy.Tag)
            Me.menu_delete.Text = Functions.Lng(Me.menu_delete.Tag)
            Me.menu_rename.Text = Functions.Lng(Me.menu_rename.Tag)
        End If

        ' Fills the combo and shows the first list name. It also creates a default list when the
        ' table has no named list, so the form always opens with at least one name.
        LoadNamesShoppingLists()
        If Me.Text_name.Text = "" And Me.Text_name.Items.Count = -1 Then
            Me.Text_name.Text = Functions.Lng("SHL00001")
        End If

        ' Reports the form load, with the form name as the category.
        GlobalProcedurs.SendGAnalytics("FShoppingList", "Load", "", "", "")
    End Sub

    Private Sub Cancel_Button_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the combo from ShoppingList in name order and skips empty names; i counts the names
    ''' actually added. When i stays 0, a default header with rID 0 is inserted and the method calls
    ''' itself, so the combo then lists that header. The delete and copy handlers also call it to
    ''' resync the combo after changing headers.
    ''' </summary>
    Public Sub LoadNamesShoppingLists()
        Dim j, i As Integer
        Dim mNames() As String

        i = 0
        mNames = Firebird.SelectSQLArray("SELECT rName FROM ShoppingList ORDER BY rName")
        Text_name.Items.Clear()
        For j = 0 To UBound(mNames)
            If mNames(j) <> "" Then
                Text_name.Items.Add(mNames(j))
                i += 1
            End If
        Next
        ' The first element follows the ORDER BY, so after a delete the alphabetically first
        ' remaining list becomes the shown name.
        If mNames(0) <> "" Then Text_name.Text = mNames(0)

        If i = 0 Then
            ' The default name is cut to 255 characters, the same cap the new and rename prompts
            ' apply. rID 0 is used because no named list was found.
            AuxiliaryFunction.ExecuteSQL("INSERT INTO ShoppingList (rID, rName) VALUES (0, " & Functions.SaveField(Microsoft.VisualBasic.Left(Functions.Lng("SHL00001"), 255), 0) & ")", False)
            LoadNamesShoppingLists()
        End If

    End Sub

    Private Sub Button1_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles Button2.Click
        Dim Pos As New Point
        Pos.X = 0 : Pos.Y = 0
        ' Opens the context menu at the button's own top-left corner, which is (0,0) relative to
        ' Button2.
        FContextmenu.Show(Button2, Pos)
    End Sub

    ''' <summary>
    ''' Creates an empty list under a name the user types, cut to 255 characters. A blank or
    ''' cancelled prompt ends the handler with nothing written. If the name already exists, the user
    ''' can replace that list; answering No leaves everything as it was.
    ''' </summary>
    Private Sub menu_new_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles menu_new.Click
        Dim mName As String = ""
        Dim MaxID As String = ""
        Dim mList As Integer

        mName = InputBox(Functions.Lng("SHL00014") & ":", Functions.Lng("SHL00013"), "")
        mName = Microsoft.VisualBasic.Left(mName, 255)
        If Trim(mName) = "" Then Exit Sub

        ' A non-zero count means a header with this exact name is already stored.
        If Firebird.SelectSQL("SELECT COUNT(*) FROM ShoppingList WHERE rName = " & Functions.SaveField(mName, 0)) <> "0" Then
            If MsgBox(Functions.Lng("SHL00017") & "!" & vbNewLine & vbNewLine & Functions.Lng("SHL00018") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Functions.Lng("SHL00001")) = MsgBoxResult.Yes Then
                ' Rows are deleted first because the subquery finds them through the header rID,
                ' and the next statement removes that header.
                AuxiliaryFunction.ExecuteSQL("DELETE FROM ShoppingListRows A WHERE A.rParent_ID in (SELECT B.rID FROM ShoppingList B WHERE B.rName = " & Functions.SaveField(mName, 0) & ")", False)
                AuxiliaryFunction.ExecuteSQL("DELETE FROM ShoppingList WHERE rName = " & Functions.SaveField(mName, 0), False)
            Else
                Exit Sub
            End If
        End If

        'VYPOCET STARE HODNOTY
        MaxID = Firebird.SelectSQL("SELECT Max(rID) FROM ShoppingList")
        ' If Max over the table comes back empty, the next rID starts from 0, so the first list
        ' gets 1. With rIDs 0 and 4 present, mList becomes 5.
        If MaxID = "" Then MaxID = "0"
        mList = CInt(MaxID) + 1
        AuxiliaryFunction.ExecuteSQL("INSERT INTO ShoppingList (rID, rName) VALUES (" & mList & ", " & Functions.SaveField(mName, 0) & ")", False)
        ' After a replace, the name is already in the combo, so it is added only when missing to
        ' avoid a duplicate entry.
        If Not Text_name.Items.Contains(mName) Then Text_name.Items.Add(mName)
        Text_name.Text = mName
        ' The new header has no rows yet, so this only clears the grid.
        LoadShoppingList(mName)
    End Sub

    ''' <summary>
    ''' Renames the shown list in place. The rename goes ahead only when no header has the typed
    ''' name, so keeping the current name also produces the duplicate-name error.
    ''' </summary>
    Private Sub menu_rename_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles menu_rename.Click
        Dim mName As String = ""

        If Me.Text_name.Text <> "" Then
            mName = InputBox(Functions.Lng("SHL00023") & ":", Functions.Lng("SHL00023"), Me.Text_name.Text)
            mName = Microsoft.VisualBasic.Left(mName, 255)
            If Trim(mName) <> "" Then
                ' An empty result means no header with the new name exists.
                If Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(mName, 0)) = "" Then
                    AuxiliaryFunction.ExecuteSQL("UPDATE ShoppingList SET rName = " & Functions.SaveField(mName, 0) & " WHERE rName = " & Functions.SaveField(Me.Text_name.Text, 0), False)
                    ' The entry at SelectedIndex is overwritten rather than re-added, so the combo
                    ' order stays as it was until the next full reload.
                    Text_name.Items.Item(Text_name.SelectedIndex) = mName
                Else
                    MsgBox(Functions.Lng("SHL00047") & "!", MsgBoxStyle.Critical, Functions.Lng("ERR00011"))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the shown list after a confirmation that quotes its name. Rows go before the header,
    ''' for the same subquery reason as in menu_new. The reload then shows the first remaining name,
    ''' or recreates the default list if none is left.
    ''' </summary>
    Private Sub menu_delete_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles menu_delete.Click
        If Me.Text_name.Text <> "" Then
            If MsgBox(Functions.Lng("SHL00024") & " '" & Me.Text_name.Text & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Functions.Lng("GLO00007")) = MsgBoxResult.Yes Then
                AuxiliaryFunction.ExecuteSQL("DELETE FROM ShoppingListRows A WHERE A.rParent_ID in (SELECT B.rID FROM ShoppingList B WHERE B.rName = " & Functions.SaveField(Me.Text_name.Text, 0) & ")", False)
                AuxiliaryFunction.ExecuteSQL("DELETE FROM ShoppingList WHERE rName = " & Functions.SaveField(Me.Text_name.Text, 0), False)
                LoadNamesShoppingLists()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every selection change rebuilds the grid from the database for the newly shown name.
    ''' </summary>
    Private Sub Text_name_SelectedIndexChanged(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles Text_name.SelectedIndexChanged
        LoadShoppingList(Text_name.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the named list; an empty name leaves the grid untouched. The array is
    ''' indexed (field, row), with fields ingredient id, recipe id, rID, quantity, unit and caption.
    ''' These map to grid columns 0, 1, 9, 3, 4 and 5. Rows are added in rOrder order, so grid index
    ''' i matches rOrder i+1 after any save.
    ''' </summary>
    Public Sub LoadShoppingList(ByVal mName As String)
        Dim mIngredients(,) As String
        Dim mID As String
        Dim i As Integer
        With FGridIngredients
            If mName <> "" Then
                .Rows.Clear()
                mID = Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(mName, 0))
                mIngredients = Firebird.SelectSQLArrayExpanded("SELECT A.rIngredient_ID, A.rRecipe_ID, A.rID, A.rQuantity, A.rUnit, A.rCaption FROM ShoppingListRows A WHERE A.rParent_ID = " & mID & " ORDER BY A.rOrder ASC")
                ' The second dimension of the array runs over rows, so its upper bound is the last
                ' row index.
                For i = 0 To UBound(mIngredients, 2)
                    .Rows.Add()
                    .Item(0, i).Value = mIngredients(0, i)
                    .Item(1, i).Value = mIngredients(1, i)
                    ' Column 2 is not stored. It starts False on load and is changed by the
                    ' select-all and unselect buttons, and SaveChangesRow never writes it.
                    .Item(2, i).Value = False
                    ' Both spellings of zero, "0" and "0,00", show as an empty cell. Any other
                    ' quantity, such as "2,50", goes through RemoveNullDecimal.
                    If mIngredients(3, i) <> "0,00" And mIngredients(3, i) <> "0" Then
                        .Item(3, i).Value = Functions.RemoveNullDecimal(mIngredients(3, i))
                    Else
                        .Item(3, i).Value = ""
                    End If
                    .Item(4, i).Value = mIngredients(4, i)
                    .Item(5, i).Value = mIngredients(5, i)
                    ' Column 9 holds the row's rID. SaveChangesRow tests it to choose between
                    ' UPDATE and INSERT, and DeleteOneRow uses it to find the row to delete.
                    .Item(9, i).Value = mIngredients(2, i)
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' The new row has an empty column 9, so its first save inserts it. Selecting its quantity cell
    ''' puts the user on the first field they will usually fill.
    ''' </summary>
    Private Sub ToolBar_New_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolBar_New.Click
        Me.FGridIngredients.Rows.Add()
        Me.FGridIngredients.Item(3, Me.FGridIngredients.RowCount - 1).Selected = True
    End Sub

    Private Sub ToolBar_Edit_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolBar_Edit.Click
        GridEditItem()
    End Sub

    ''' <summary>
    ''' Edits the current row in FEditIngredient and goes ahead only when Functions.mIndexCellGrid
    ''' returns True; Main.mGridRowIndex is then the row used. Quantity, unit and caption are copied
    ''' in, and the row index goes in Text_ID. If Text_ID is empty after the modal dialog closes,
    ''' nothing is written back.
    ''' </summary>
    Public Sub GridEditItem()
        If Functions.mIndexCellGrid(FGridIngredients) Then
            With FEditIngredient
                .Text_Quantity.Text = FGridIngredients.Item(3, Main.mGridRowIndex).Value
                .Text_Unit.Text = FGridIngredients.Item(4, Main.mGridRowIndex).Value
                .Text_Caption.Text = FGridIngredients.Item(5, Main.mGridRowIndex).Value
                .Text_ID.Text = Main.mGridRowIndex
                .Text = Functions.Lng("SHL00033")
                .ShowDialog()
                If .Text_ID.Text <> "" Then
                    FGridIngredients.Item(3, Main.mGridRowIndex).Value = .Text_Quantity.Text
                    FGridIngredients.Item(4, Main.mGridRowIndex).Value = .Text_Unit.Text
                    FGridIngredients.Item(5, Main.mGridRowIndex).Value = .Text_Caption.Text
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only visible rows get ticked, so rows hidden in the grid keep their current tick.
    ''' </summary>
    Private Sub ToolBar_SelectAll_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolBar_SelectAll.Click
        With FGridIngredients
            Dim i As Integer
            For i = 0 To Me.FGridIngredients.RowCount - 1
                If .Rows(i).Visible Then .Item(2, i).Value = True
            Next
        End With
    End Sub

    ''' <summary>
    ''' Mirrors select-all: visible rows are cleared and hidden rows are left as they are.
    ''' </summary>
    Private Sub ToolBar_UnSelect_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolBar_UnSelect.Click
        With FGridIngredients
            Dim i As Integer
            For i = 0 To Me.FGridIngredients.RowCount - 1
                If .Rows(i).Visible Then .Item(2, i).Value = False
            Next
        End With
    End Sub

    Private Sub ToolBar_Delete_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolBar_Delete.Click
        DeleteOneRow()
    End Sub

    ''' <summary>
    ''' Saves the row as the user leaves a cell. Because SaveChangesRow checks mIsEdited, leaving a
    ''' cell without changing anything writes nothing.
    ''' </summary>
    Private Sub FGridIngredients_CellValidated(ByVal Sender As Object, ByVal E As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridIngredients.CellValidated
        SaveChangesRow(E.RowIndex)
    End Sub

    ''' <summary>
    ''' Mono raises CellValidated before it commits a typed value, so there the row is saved again
    ''' once the edit has ended.
    ''' </summary>
    Private Sub FGridIngredients_CellEndEdit(ByVal Sender As Object, ByVal E As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridIngredients.CellEndEdit
        If Type.GetType("Mono.Runtime") IsNot Nothing Then SaveChangesRow(E.RowIndex)
    End Sub

    Private Sub FGridIngredients_CellValidating(ByVal Sender As Object, ByVal E As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles FGridIngredients.CellValidating
        ' Checks only the quantity column and only real rows, since RowIndex is -1 for header
        ' cells.
        If E.ColumnIndex = 3 And E.RowIndex > -1 Then
            If FGridIngredients.EditingControl IsNot Nothing Then
                ' An empty quantity is allowed and is later shown as blank. Text such as "abc"
                ' fails IsNumeric, and E.Cancel then keeps the user in the cell until the value is
                ' fixed.
                If Not (IsNumeric(FGridIngredients.EditingControl.Text) Or FGridIngredients.EditingControl.Text = "") Then
                    MsgBox(Functions.Lng("ERR00010") & " '" & FGridIngredients.Columns(3).HeaderText & "'!" & vbNewLine & Functions.Lng("ERR00014") & ".", MsgBoxStyle.Critical, Functions.Lng("ERR00011"))
                    E.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub FGridIngredients_CellValueChanged(ByVal Sender As Object, ByVal E As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridIngredients.CellValueChanged
        ' Every value change the grid reports marks the grid dirty. The next CellValidated or move
        ' then writes the row.
        mIsEdited = True
    End Sub

    ''' <summary>
    ''' Empties the shown list after confirmation. It deletes all rows under the header rID and
    ''' clears the grid directly instead of reloading it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolStripButton1.Click
        Dim mID As String
        If MsgBox(Functions.Lng("SHL00041") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Functions.Lng("GLO00007")) = MsgBoxResult.Yes Then
            mID = Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(Text_name.Text, 0))
            AuxiliaryFunction.ExecuteSQL("DELETE FROM ShoppingListRows WHERE rParent_ID = " & mID, False)
            FGridIngredients.Rows.Clear()
        End If
    End Sub

    Private Sub ToolBar_Up_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolBar_Up.Click
        MoveUpGrid()
    End Sub

    Private Sub ToolBar_Down_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles ToolBar_Down.Click
        MoveDownGrid()
    End Sub

    ''' <summary>
    ''' Swaps every column, including the hidden rID in column 9, so each database row keeps its own
    ''' data. Only rOrder changes, to the new index + 1. Moving index 2 up gives that row rOrder 2
    ''' and its neighbour rOrder 3. With mMove True the moved row becomes the current row, so the
    ''' next move takes it on; with mMove False the current row is left where it is.
    ''' </summary>
    Public Sub MoveUpGrid(Optional ByVal mMove As Boolean = True)
        Dim RadekVychoziProHodnotu As String
        Dim i As Integer
        If Functions.mIndexCellGrid(FGridIngredients) Then
            ' Row 0 has no row above it, so moving it up does nothing.
            If Main.mGridRowIndex > 0 Then
                With FGridIngredients
                    For i = 0 To .ColumnCount - 1
                        RadekVychoziProHodnotu = .Item(i, Main.mGridRowIndex - 1).Value
                        .Item(i, Main.mGridRowIndex - 1).Value = .Item(i, Main.mGridRowIndex).Value
                        .Item(i, Main.mGridRowIndex).Value = RadekVychoziProHodnotu
                    Next
                    'PRESUN OZNACENI
                    If mMove Then .CurrentCell = .Item(3, Main.mGridRowIndex - 1)
                    ' The flag is set again before each save because SaveChangesRow clears it
                    ' after one write. Without that, the second row would keep its old rOrder.
                    mIsEdited = True : SaveChangesRow(Main.mGridRowIndex - 1)
                    mIsEdited = True : SaveChangesRow(Main.mGridRowIndex)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of MoveUpGrid that swaps with the row below. On a 3-row grid, moving index 1 down
    ''' saves index 2 with rOrder 3 and index 1 with rOrder 2; the last row cannot move.
    ''' </summary>
    Public Sub MoveDownGrid(Optional ByVal mMove As Boolean = True)
        Dim RadekVychoziProHodnotu As String
        Dim i As Integer
        If Functions.mIndexCellGrid(FGridIngredients) Then
            ' The last row has nothing below it, so the move is skipped.
            If Main.mGridRowIndex < FGridIngredients.RowCount - 1 Then
                With FGridIngredients
                    For i = 0 To .ColumnCount - 1
                        RadekVychoziProHodnotu = .Item(i, Main.mGridRowIndex + 1).Value
                        .Item(i, Main.mGridRowIndex + 1).Value = .Item(i, Main.mGridRowIndex).Value
                        .Item(i, Main.mGridRowIndex).Value = RadekVychoziProHodnotu
                    Next
                    'PRESUN OZNACENI
                    If mMove Then .CurrentCell = .Item(3, Main.mGridRowIndex + 1)
                    ' Both rows are saved, with the flag set before each save, so both get rOrder
                    ' values from their new indexes.
                    mIsEdited = True : SaveChangesRow(Main.mGridRowIndex + 1)
                    mIsEdited = True : SaveChangesRow(Main.mGridRowIndex)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one grid row to ShoppingListRows and does nothing unless mIsEdited is True. rOrder is
    ''' always the row index + 1, so a row saved at index 4 gets rOrder 5. Grid columns 0, 1, 3, 4
    ''' and 5 map to rIngredient_ID, rRecipe_ID, rQuantity, rUnit and rCaption.
    ''' </summary>
    Public Sub SaveChangesRow(ByVal mRowIndex As Integer)
        Dim mShoppingList As String
        Dim mNewID As Integer
        If mIsEdited = True Then
            With FGridIngredients
                'TEST NOVYCH PRIDANYCH ZAZNAMU - DOPLNENI ID
                If CStr(.Item(9, mRowIndex).Value) <> "" Then
                    AuxiliaryFunction.ExecuteSQL("UPDATE ShoppingListRows SET " & _
                                                 "rOrder = " & CStr(mRowIndex + 1) & ", " & _
                                                 "rQuantity = " & Functions.SaveField(CStr(.Item(3, mRowIndex).Value), 1) & ", " & _
                                                 "rUnit = " & Functions.SaveField(CStr(.Item(4, mRowIndex).Value), 0) & ", " & _
                                                 "rCaption = " & Functions.SaveField(CStr(.Item(5, mRowIndex).Value), 0) & ", " & _
                                                 "rRecipe_ID = " & Functions.SaveField(CStr(.Item(1, mRowIndex).Value), 0) & ", " & _
                                                 "rIngredient_ID = " & Functions.SaveField(CStr(.Item(0, mRowIndex).Value), 0) & " " & _
                                                 "WHERE rID = " & Functions.SaveField(CStr(.Item(9, mRowIndex).Value), 1), False)
                Else
                    'TEST HLAVICKY
                    mShoppingList = Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(Text_name.Text, 0))
                    mNewID = Functions.mFreeID("ShoppingListRows", "rID")
                    ' The new id is stored in column 9 before the INSERT, so any later save of
                    ' this row takes the UPDATE branch instead of inserting a duplicate.
                    .Item(9, mRowIndex).Value = mNewID
                    AuxiliaryFunction.ExecuteSQL("INSERT INTO ShoppingListRows (" & _
                                                 "rOrder, " & _
                                                 "rQuantity, " & _
                                                 "rUnit, " & _
                                                 "rCaption, " & _
                                                 "rRecipe_ID, " & _
                                                 "rIngredient_ID, " & _
                                                 "rID, " & _
                                                 "rParent_ID" & _
                                                 ") VALUES (" & _
                                                 CStr(mRowIndex + 1) & ", " & _
                                                 Functions.SaveField(CStr(.Item(3, mRowIndex).Value), 1) & ", " & _
                                                 Functions.SaveField(CStr(.Item(4, mRowIndex).Value), 0) & ", " & _
                                                 Functions.SaveField(CStr(.Item(5, mRowIndex).Value), 0) & ", " & _
                                                 Functions.SaveField(CStr(.Item(1, mRowIndex).Value), 0) & ", " & _
                                                 Functions.SaveField(CStr(.Item(0, mRowIndex).Value), 0) & ", " & _
                                                 Functions.SaveField(CStr(.Item(9, mRowIndex).Value), 1) & ", " & _
                                                 Functions.SaveField(mShoppingList, 1) & _
                                                 ")", False)
                End If
            End With
            ' Cleared only after the write, so another save happens only after a further edit or
            ' move sets the flag again.
            mIsEdited = False
        End If
    End Sub

    Private Sub FGridIngredients_KeyDown(ByVal Sender As Object, ByVal E As System.Windows.Forms.KeyEventArgs) Handles FGridIngredients.KeyDown
        ' Alt+Down and Alt+Up reorder rows but pass False, so the current cell stays at its index
        ' instead of following the moved row.
        If E.KeyCode = Keys.Down And E.Alt And Not E.Shift And Not E.Control Then
            MoveDownGrid(False)
        ElseIf E.KeyCode = Keys.Up And E.Alt And Not E.Shift And Not E.Control Then
            MoveUpGrid(False)
        ElseIf E.KeyCode = Keys.Delete And Not E.Alt And Not E.Shift And Not E.Control Then
            DeleteOneRow()
        ElseIf E.KeyCode = Keys.Insert And E.Alt And Not E.Shift And Not E.Control Then
            Me.FGridIngredients.Rows.Add()
            Me.FGridIngredients.Item(3, Me.FGridIngredients.RowCount - 1).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current row after confirmation, then rebuilds the grid from the database. The
    ''' gap left in rOrder is harmless because loading sorts by rOrder.
    ''' </summary>
    Public Sub DeleteOneRow()
        If Functions.mIndexCellGrid(FGridIngredients) Then
            If MsgBox(Functions.Lng("SHL00044") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Functions.Lng("GLO00007")) = MsgBoxResult.Yes Then
                With FGridIngredients
                    Dim i As Integer
                    i = Main.mGridRowIndex
                    ' A row with no rID was never saved, so there is nothing to delete in the
                    ' database.
                    If CStr(.Item(9, Main.mGridRowIndex).Value) <> "" Then
                        AuxiliaryFunction.ExecuteSQL("DELETE FROM ShoppingListRows WHERE rID = " & .Item(9, Main.mGridRowIndex).Value, False)
                    End If
                    ' The reload rebuilds the grid only from stored rows, so any other row with an
                    ' empty column 9 also disappears.
                    LoadShoppingList(Text_name.Text)
                    ' Keeps the selection at the same index when possible. Deleting index 4 of 5
                    ' rows leaves RowCount 4, so index 3 is selected; an empty grid selects
                    ' nothing.
                    If .RowCount > i Then
                        .Item(3, i).Selected = True
                    Else
                        If .RowCount > 0 Then .Item(3, .RowCount - 1).Selected = True
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the shown list under a new name. The prompt is prefilled with the current name, and
    ''' because that name is taken, accepting it unchanged produces the duplicate-name error. A
    ''' blank name passes the lookup and then does nothing.
    ''' </summary>
    Private Sub menu_copy_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles menu_copy.Click
        Dim mName As String = ""
        Dim mParentList As String, mNewList As Integer
        Dim mRows(,) As String
        Dim i As Integer

        If Text_name.Text <> "" Then
            mName = InputBox(Functions.Lng("SHL00023") & ":", Functions.Lng("SHL00023"), Me.Text_name.Text)
            If Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(mName, 0)) = "" Then
                If Trim(mName) <> "" Then

                    mParentList = Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(Me.Text_name.Text, 0))
                    If mParentList <> "" Then
                        'PARENT ID
                        mNewList = Functions.mFreeID("ShoppingList", "rID")

                        'NACTI REFERENCNI SEZAM
                        mRows = Firebird.SelectSQLArrayExpanded("SELECT rOrder, rQuantity, rUnit, rCaption, rRecipe_ID, rIngredient_ID FROM ShoppingListRows WHERE rParent_ID = " & mParentList)

                        'VLOZENI HLAVICEK
                        AuxiliaryFunction.ExecuteSQL("INSERT INTO ShoppingList (rID, rName) VALUES (" & mNewList & ", " & Functions.SaveField(mName, 0) & ")", False)

                        'VLOZ POLOZKY
                        For i = 0 To UBound(mRows, 2)
                            ' mFreeID is called once per row, so each copied row gets its own rID.
                            ' rOrder, quantity, unit, caption, recipe id and ingredient id are
                            ' copied unchanged; only rID and rParent_ID are new.
                            AuxiliaryFunction.ExecuteSQL("INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rQuantity, rUnit, rCaption, rRecipe_ID, rIngredient_ID) VALUES (" & _
                                                         Functions.SaveField(CStr(Functions.mFreeID("ShoppingListRows", "rID")), 1) & ", " & _
                                                         Functions.SaveField(CStr(mNewList), 1) & ", " & _
                                                         Functions.SaveField(CStr(mRows(0, i)), 1) & ", " & _
                                                         Functions.SaveField(CStr(mRows(1, i)), 1) & ", " & _
                                                         Functions.SaveField(CStr(mRows(2, i)), 0) & ", " & _
                                                         Functions.SaveField(CStr(mRows(3, i)), 0) & ", " & _
                                                         Functions.SaveField(CStr(mRows(4, i)), 0) & ", " & _
                                                         Functions.SaveField(CStr(mRows(5, i)), 0) & ")", False)
                        Next

                        'NACTI DO SEZNAMU
                        LoadNamesShoppingLists()
                        Text_name.Text = mName
                        LoadShoppingList(mName)
                    End If
                End If
            Else
                MsgBox(Functions.Lng("SHL00047") & "!", MsgBoxStyle.Critical, Functions.Lng("ERR00011"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the shown list. CashShoppingList is filled with the name and one entry per stored row
    ''' in rOrder order, then RecipePreviewHtm is called. PreviewHtml(3), the same index passed to
    ''' that call, is shown in FPrint's browser.
    ''' </summary>
    Private Sub Button_print_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles Button_print.Click
        Dim mID As String
        Dim mIngredients(,) As String
        Dim i As Integer

        If Text_name.Text <> "" Then
            CashShoppingList.Name = Text_name.Text
            mID = Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(Text_name.Text, 0))
            If mID <> "" Then
                'ZISKANI INFORMACI
                ReDim CashShoppingList.Row(0)
                mIngredients = Firebird.SelectSQLArrayExpanded("SELECT A.rIngredient_ID, A.rRecipe_ID, A.rQuantity, A.rUnit, A.rCaption FROM ShoppingListRows A WHERE A.rParent_ID = " & mID & " ORDER BY A.rOrder ASC")
                For i = 0 To UBound(mIngredients, 2)
                    ReDim Preserve CashShoppingList.Row(i)
                    ' The query here has no rID, so quantity is field 2 rather than 3. Zero
                    ' quantities are blanked just as the grid does.
                    If mIngredients(2, i) = "0" Or mIngredients(2, i) = "0,00" Then
                        CashShoppingList.Row(i).Quantity = ""
                    Else
                        CashShoppingList.Row(i).Quantity = Functions.RemoveNullDecimal(mIngredients(2, i))
                    End If
                    CashShoppingList.Row(i).Unit = mIngredients(3, i)
                    CashShoppingList.Row(i).Caption = mIngredients(4, i)
                    CashShoppingList.Row(i).Recipe_ID = mIngredients(1, i)
                    CashShoppingList.Row(i).Ingredient_ID = mIngredients(0, i)
                Next

                'TISK
                GlobalProcedurs.RecipePreviewHtm("-", 3)
                With FPrint
                    .WebBrowser.DocumentText = PreviewHtml(3)
                    .ShowDialog()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a calendar event for the shown list, with the rows as the details text. Start and end
    ''' are both the same yyyyMMdd day.
    ''' </summary>
    Private Sub Button_AddGoogleCallendar_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles Button_AddGoogleCallendar.Click
        Dim mNow As Date = Now
        Dim mNowString As String
        Dim ShoppingList As String
        Dim mIngredients(,) As String
        Dim i As Integer
        Dim mText, mQuantity As String
        ' From 17:00 on (Hour above 16) the event is dated the next day, while at 16:59 it stays
        ' today.
        If Hour(Now) > 16 Then mNow = DateAdd(DateInterval.Day, 1, mNow)
        mNowString = Format(mNow, "yyyyMMdd")
        ShoppingList = Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(Me.Text_name.Text, 0))
        mIngredients = Firebird.SelectSQLArrayExpanded("SELECT A.rQuantity, A.rUnit, A.rCaption FROM ShoppingListRows A WHERE A.rParent_ID = " & ShoppingList & " ORDER BY A.rOrder ASC")
        mText = ""
        For i = 0 To UBound(mIngredients, 2)
            ' Each line is the caption, then the quantity unless it is zero, then the unit.
            ' Caption "Milk", quantity "0" and unit "l" give "Milk l".
            mQuantity = Trim(mIngredients(2, i))
            If mIngredients(0, i) <> "0,00" And mIngredients(0, i) <> "0" Then mQuantity = Trim(mQuantity & " " & Functions.RemoveNullDecimal(mIngredients(0, i)))
            mQuantity = Trim(mQuantity & " " & mIngredients(1, i))
            ' Rows whose three parts are all empty add no line.
            If mQuantity <> "" Then mText = mText & mQuantity & vbNewLine
        Next
        mText = xFunction.RemoveLastSeparator(mText, vbNewLine & vbNewLine)
        ' No event is opened when there is no text. The list name and the details are passed
        ' through mGoogleConvert before going into the query string.
        If mText <> "" Then xFunction.OpenUrl("http://www.google.com/calendar/event?action=TEMPLATE&text=" & Functions.mGoogleConvert(Text_name.Text) & "&dates=" & mNowString & "/" & mNowString & "&details=" & Functions.mGoogleConvert(mText) & "&location=&trp=false&sprop=&sprop=name:")
    End Sub

    Private Sub FGridIngredients_CellContentClick(ByVal Sender As System.Object, ByVal E As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridIngredients.CellContentClick

    End Sub

    ''' <summary>
    ''' Merges rows of the shown list whose unit and caption match without regard to case, adding
    ''' each later quantity into the first match. For example, rows "2 kg Flour" and "3 KG flour"
    ''' become one row "5 kg Flour", and the second row is removed.
    ''' </summary>
    Private Sub Button_Merge_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles Button_Merge.Click
        Dim mID As String
        Dim mIngredients(,) As String
        Dim i, j As Integer

        mID = Firebird.SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & Functions.SaveField(Text_name.Text, 0))
        If mID <> "" Then

            'ZISKANI INFORMACI
            ReDim Main.CashShoppingList.Row(0)
            mIngredients = Firebird.SelectSQLArrayExpanded("SELECT rID, rQuantity, rUnit, rCaption FROM ShoppingListRows WHERE rParent_ID = " & mID & " ORDER BY rOrder ASC")

            'SLOUCENI
            For i = 0 To UBound(mIngredients, 2)
                For j = i + 1 To UBound(mIngredients, 2)
                    ' Only later rows (j > i) are absorbed. The non-empty quantity test skips rows
                    ' already merged, so no quantity is counted twice.
                    If UCase(mIngredients(2, i)) = UCase(mIngredients(2, j)) And UCase(mIngredients(3, i)) = UCase(mIngredients(3, j)) And mIngredients(1, j) <> "" Then
                        mIngredients(1, i) = CDbl(mIngredients(1, i)) + CDbl(mIngredients(1, j))
                        mIngredients(1, j) = ""
                        mIngredients(2, j) = ""
                        ' The emptied quantity and unit plus this marker caption keep the row from
                        ' matching again and flag it for deletion in the save loop.
                        mIngredients(3, j) = "&&&D&E&L&E&T&E&&&"
                    End If
                Next
            Next

            'ULOZENI
            For i = 0 To UBound(mIngredients, 2)
                ' Every row that still has a quantity is written back, merged or not. Marked rows
                ' have an empty quantity, so they fall through to the delete branch.
                If mIngredients(0, i) <> "" And mIngredients(1, i) <> "" Then
                    AuxiliaryFunction.ExecuteSQL("Update ShoppingListRows Set " & _
                                                 "rQuantity = " & Functions.SaveField(CStr(mIngredients(1, i)), 1) & " " & _
                                                 "WHERE rID = " & Functions.SaveField(mIngredients(0, i), 0), False)
                ElseIf mIngredients(3, i) = "&&&D&E&L&E&T&E&&&" Then
                    AuxiliaryFunction.ExecuteSQL("DELETE FROM ShoppingListRows WHERE RID = " & Functions.SaveField(mIngredients(0, i), 0), False)
                End If
            Next
            ' The grid is reloaded so it shows the merged quantities and no longer shows the
            ' deleted rows.
            LoadShoppingList(Text_name.Text)
            MsgBox(Functions.Lng("ACT00038") & ".", MsgBoxStyle.Information, "elbeVio")
        End If
    End Sub
End Class
