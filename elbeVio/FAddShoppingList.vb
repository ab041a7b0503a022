' Lets the user tick ingredient rows in a grid and append them to a named shopping list stored in
' the ShoppingList and ShoppingListRows tables, creating the list when the typed name is new. On
' load the name box is filled from the database and the first name is preselected. Toolbar and key
' handlers tick or untick rows, swap rows, add blank rows and edit quantity, unit and caption
' through FEditIngredient. Most row actions act only when mIndexCellGrid(FGridIngredients) returns
' True, and then use the shared mGridRowIndex as the current row. Saving runs IsValidate first, so
' the user can cancel when ticked items are already in the chosen list.
Imports elbeVio.Main
Imports elbeVio.Functions
Imports elbeVio.Firebird
Imports elbeVio.GlobalProcedurs
Imports elbeVio.AuxiliaryFunction

Public Class FAddShoppingList

    Private Sub ToolStrip_2_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip_2.ItemClicked

    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click
        Me.Close()
    End Sub

    Private Sub FAddShoppingList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LokalForm is called only while the caption still equals this literal design-time text.
        If Me.Text = "_Pridat do nakupniho seznamu" Then LokalForm(Me)
        LoadNamesShoppingLists()
        ' LoadNamesShoppingLists leaves the text empty, so this selection is what puts the first
        ' name into the box.
        If Text_name.Items.Count > 0 Then Text_name.SelectedIndex = 0
        SendGAnalytics("FAddShoppingList", "Load", "", "", "")
    End Sub

    Public Sub LoadNamesShoppingLists()

        Dim mList() As String
        Dim mIndex As Integer
        Dim mSQL As String

        mSQL = "SELECT rName FROM ShoppingList ORDER BY rName"
        mList = SelectSQLArray(mSQL)

        Text_name.Items.Clear()

        ' Names arrive already sorted by the query and are added in that order.
        For mIndex = 0 To UBound(mList)
            Text_name.Items.Add(mList(mIndex))
        Next mIndex
        Text_name.Text = ""

    End Sub

    Private Sub ToolBar_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBar_SelectAll.Click
        Dim mIndex As Integer
        With FGridIngredients
            For mIndex = 0 To FGridIngredients.RowCount - 1
                ' Only rows left visible by the current filter are ticked, so hidden rows keep
                ' their state; column 2 holds the tick.
                If .Rows(mIndex).Visible Then .Item(2, mIndex).Value = True
            Next mIndex
        End With
    End Sub

    Private Sub ToolBar_UnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBar_UnSelect.Click
        Dim mIndex As Integer
        With FGridIngredients
            For mIndex = 0 To FGridIngredients.RowCount - 1
                If .Rows(mIndex).Visible Then .Item(2, mIndex).Value = False
            Next mIndex
        End With
    End Sub

    Private Sub FGridIngredients_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FGridIngredients.DoubleClick
    End Sub

    Private Sub FGridIngredients_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FGridIngredients.KeyDown
        ' And binds tighter than Or, so the modifier checks apply only to Insert; Space toggles
        ' the tick whatever modifiers are held.
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Insert And e.Alt = False And e.Control = False And e.Shift = False Then
            If mIndexCellGrid(FGridIngredients) Then
                If FGridIngredients.Item(2, mGridRowIndex).Value = True Then
                    FGridIngredients.Item(2, mGridRowIndex).Value = False
                Else
                    FGridIngredients.Item(2, mGridRowIndex).Value = True
                End If
                ' Insert also moves the selection to the next row's tick cell, so repeated presses
                ' walk down the grid; on the last row it stays put.
                If e.KeyCode = Keys.Insert Then
                    If mGridRowIndex < FGridIngredients.RowCount - 1 Then FGridIngredients.Item(2, mGridRowIndex + 1).Selected = True
                End If
            End If
        ElseIf e.KeyCode = Keys.Down And e.Alt = True And e.Shift = False And e.Control = False Then
            ' False keeps the selection where it is after the swap.
            MoveDownGrid(False)
        ElseIf e.KeyCode = Keys.Up And e.Alt = True And e.Shift = False And e.Control = False Then
            MoveUpGrid(False)
        ElseIf e.KeyCode = Keys.Insert And e.Alt = True And e.Shift = False And e.Control = False Then
            ' Alt+Insert reaches this branch because the first branch requires Alt to be up for
            ' Insert; the new blank row's quantity cell is selected.
            FGridIngredients.Rows.Add()
            FGridIngredients.Item(3, FGridIngredients.RowCount - 1).Selected = True
        End If
    End Sub

    Private Sub ToolBar_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBar_Up.Click
        MoveUpGrid()
    End Sub

    Private Sub ToolBar_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBar_Down.Click
        MoveDownGrid()
    End Sub

    ''' <summary>
    ''' Swaps the current row with the one above, cell by cell. Values pass through the String
    ''' mText, so the value moved from the upper row is stored back as text. The upper row's colour
    ''' is read once from column 0 and given to every cell of the current row. Example: with row 3
    ''' current, rows 2 and 3 exchange contents and, when mMove is True, row 2's tick cell is
    ''' selected.
    ''' </summary>
    Sub MoveUpGrid(Optional ByVal mMove As Boolean = True)
        Dim mColumnIndex As Integer
        Dim mText As String
        Dim mColor As Color

        If mIndexCellGrid(FGridIngredients) Then
            ' The first row has nothing above it, so nothing happens.
            If mGridRowIndex > 0 Then
                With FGridIngredients
                    mColor = CType(.Item(0, mGridRowIndex - 1).Style.BackColor, Color)
                    For mColumnIndex = 0 To .ColumnCount - 1
                        mText = .Item(mColumnIndex, mGridRowIndex - 1).Value
                        .Item(mColumnIndex, mGridRowIndex - 1).Value = .Item(mColumnIndex, mGridRowIndex).Value
                        .Item(mColumnIndex, mGridRowIndex).Value = mText
                        .Item(mColumnIndex, mGridRowIndex - 1).Style.BackColor = .Item(mColumnIndex, mGridRowIndex).Style.BackColor
                        .Item(mColumnIndex, mGridRowIndex).Style.BackColor = mColor
                    Next mColumnIndex
                    If mMove Then .Item(2, mGridRowIndex - 1).Selected = True
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of MoveUpGrid: exchanges the current row with the one below, with the same text
    ''' conversion and column 0 colour rule.
    ''' </summary>
    Sub MoveDownGrid(Optional ByVal mMove As Boolean = True)
        Dim mColumnIndex As Integer
        Dim mText As String
        Dim mColor As Color

        If mIndexCellGrid(FGridIngredients) Then
            ' The last row has nothing below it, so nothing happens.
            If mGridRowIndex < FGridIngredients.RowCount - 1 Then
                With FGridIngredients
                    mColor = CType(.Item(0, mGridRowIndex + 1).Style.BackColor, Color)
                    For mColumnIndex = 0 To .ColumnCount - 1
                        mText = .Item(mColumnIndex, mGridRowIndex + 1).Value
                        .Item(mColumnIndex, mGridRowIndex + 1).Value = .Item(mColumnIndex, mGridRowIndex).Value
                        .Item(mColumnIndex, mGridRowIndex).Value = mText
                        .Item(mColumnIndex, mGridRowIndex + 1).Style.BackColor = .Item(mColumnIndex, mGridRowIndex).Style.BackColor
                        .Item(mColumnIndex, mGridRowIndex).Style.BackColor = mColor
                    Next mColumnIndex
                    If mMove Then .Item(2, mGridRowIndex + 1).Selected = True
                End With
            End If
        End If
    End Sub

    Private Sub Text_Filter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Filter.SelectedIndexChanged
        Dim mIndex As Integer
        With FGridIngredients
            ' The entry built as a dash, the lower-cased SHL00032 text and a dash shows every row;
            ' any other entry shows only rows whose column 8 equals it exactly.
            If Text_Filter.Text = "-" & LCase(Lng("SHL00032")) & "-" Then
                For mIndex = 0 To .RowCount - 1
                    .Rows(mIndex).Visible = True
                Next mIndex
            Else
                For mIndex = 0 To .RowCount - 1
                    If .Item(8, mIndex).Value = Text_Filter.Text Then
                        .Rows(mIndex).Visible = True
                    Else
                        .Rows(mIndex).Visible = False
                    End If
                Next mIndex
            End If
        End With
    End Sub

    Private Sub Button_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_insert.Click
        Dim mIngredientID As String
        Dim mShoppingListID As String
        Dim mRowIndex As Integer
        Dim mSQL As String
        Dim mSortID As Integer
        Dim mLastSortID As Integer
        Dim mIngredientName As String

        ' A list name is required; without one an error box is shown and focus returns to the name
        ' box.
        If Text_name.Text <> "" Then
            ' IsValidate returns False only when the user declines to add items already present in
            ' this list.
            If IsValidate() Then
                mIngredientID = ""
                mIngredientName = ""
                mShoppingListID = SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & SaveField(Text_name.Text, 0))
                If mShoppingListID = "" Then
                    ' A new name gets a row with an ID from mFreeID, and the ID is read back by
                    ' name so both paths continue with mShoppingListID.
                    ExecuteSQL("INSERT INTO ShoppingList (rID, rName) VALUES (" & mFreeID("ShoppingList", "rID") & ", " & SaveField(Text_name.Text, 0) & ")", False)
                    mShoppingListID = SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & SaveField(Text_name.Text, 0))
                End If

                With FGridIngredients
                    ' New rows are appended after the list's highest rOrder; for example, with
                    ' orders 1 to 4 present, the first inserted row gets 5.
                    mLastSortID = mCInt(SelectSQL("SELECT MAX(rOrder) FROM ShoppingListRows WHERE rParent_ID = " & mShoppingListID)) + 1
                    mSortID = mLastSortID
                    For mRowIndex = 0 To .RowCount - 1
                        If .Item(2, mRowIndex).Value = True Then
                            mSQL = "INSERT INTO ShoppingListRows (rID, rParent_ID, rOrder, rQuantity, rUnit, rCaption, rRecipe_ID, rIngredient_ID) VALUES ("
                            mSQL = mSQL & mFreeID("ShoppingListRows", "rID") & ", " & mShoppingListID & ", " & mSortID & ", "
                            ' Columns map as 3 quantity, 4 unit, 5 caption, 1 recipe ID and 0
                            ' ingredient ID.
                            mSQL = mSQL & SaveField(CType(.Item(3, mRowIndex).Value, String), 1) & ", " & SaveField(CType(.Item(4, mRowIndex).Value, String), 0) & ", "
                            mSQL = mSQL & SaveField(CType(.Item(5, mRowIndex).Value, String), 0) & ", "
                            mSQL = mSQL & SaveField(CType(.Item(1, mRowIndex).Value, String), 0) & ", " & SaveField(CType(.Item(0, mRowIndex).Value, String), 0)
                            mSQL = mSQL & ")"
                            ExecuteSQL(mSQL, False)
                            ' Counts inserted rows, so mSortID ends above mLastSortID only when at
                            ' least one row was saved.
                            mSortID = mSortID + 1
                        End If
                    Next mRowIndex
                    ' The confirmation appears only when something was inserted; it is shown
                    ' without blocking.
                    If mSortID > mLastSortID Then
                        With FOkDialog
                            .FText.Text = Lng("SHL00040")
                            .Show()
                        End With
                    End If
                End With
                ' The form closes after saving even when no row was ticked.
                Me.Close()
            End If
        Else
            MsgBox(Lng("SHL00016") & "!", MsgBoxStyle.Critical, Lng("SHL00015"))
            Text_name.Focus()
        End If
    End Sub

    Private Sub ToolBar_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBar_Edit.Click
        GridEditItem()
    End Sub

    ''' <summary>
    ''' Copies quantity, unit and caption into FEditIngredient and puts the row index in Text_ID.
    ''' After the modal dialog closes, the values are written back only when Text_ID is not empty;
    ''' an empty Text_ID leaves the row unchanged.
    ''' </summary>
    Sub GridEditItem()
        If mIndexCellGrid(FGridIngredients) Then
            With FEditIngredient
                .Text_Quantity.Text = FGridIngredients.Item(3, mGridRowIndex).Value
                .Text_Unit.Text = FGridIngredients.Item(4, mGridRowIndex).Value
                .Text_Caption.Text = FGridIngredients.Item(5, mGridRowIndex).Value
                .Text_ID.Text = mGridRowIndex
                .Text = Lng("SHL00033")
                .ShowDialog()
                If Not .Text_ID.Text = "" Then
                    FGridIngredients.Item(3, mGridRowIndex).Value = .Text_Quantity.Text
                    FGridIngredients.Item(4, mGridRowIndex).Value = .Text_Unit.Text
                    FGridIngredients.Item(5, mGridRowIndex).Value = .Text_Caption.Text
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same effect as Alt+Insert in the grid.
    ''' </summary>
    Private Sub ToolBar_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBar_New.Click
        FGridIngredients.Rows.Add()
        FGridIngredients.Item(3, FGridIngredients.RowCount - 1).Selected = True
    End Sub

    ''' <summary>
    ''' Returns True unless the user answers No. When the named list does not exist yet, nothing is
    ''' checked. Otherwise each ticked row is looked up in the list by recipe ID and ingredient ID,
    ''' and every match adds a line built from columns 8, 4, 5 and 6.
    ''' </summary>
    Private Function IsValidate() As Boolean
        Dim mList As String
        Dim mArray() As String
        Dim mRowIndex As Integer
        Dim mSQL As String
        Dim mShoppingListID As String
        Dim mRowID As String

        mRowID = ""
        IsValidate = True
        mList = ""
        mShoppingListID = SelectSQL("SELECT rID FROM ShoppingList WHERE rName = " & SaveField(Text_name.Text, 0))
        If mShoppingListID <> "" Then
            With FGridIngredients
                For mRowIndex = 0 To .RowCount - 1
                    If .Item(2, mRowIndex).Value = True Then
                        mSQL = "SELECT rID FROM ShoppingListRows WHERE rParent_ID = " & mShoppingListID
                        mSQL = mSQL & " AND rRecipe_ID = " & SaveField(CType(.Item(1, mRowIndex).Value, String), 0)
                        mSQL = mSQL & " AND rIngredient_ID = " & SaveField(CType(.Item(0, mRowIndex).Value, String), 0)
                        mRowID = SelectSQL(mSQL)
                        If mRowID <> "" Then mList = mList & .Item(8, mRowIndex).Value & " - " & .Item(4, mRowIndex).Value & " " & .Item(5, mRowIndex).Value & " " & .Item(6, mRowIndex).Value & vbNewLine
                    End If
                Next mRowIndex
                ' The list ends with a newline, so Split yields one extra empty element. UBound
                ' above 50 means more than 51 lines, and only elements 0 to 50 are kept. For
                ' example, 60 matches give 61 elements and 51 lines are shown.
                If mList <> "" Then
                    mArray = Split(mList, vbNewLine)
                    If UBound(mArray) > 50 Then
                        mList = ""
                        For mRowIndex = 0 To 50
                            mList = mList & mArray(mRowIndex) & vbNewLine
                        Next mRowIndex
                    End If
                    mList = xFunction.RemoveLastSeparator(mList, vbNewLine)
                    If MsgBox(Lng("SHL00037") & "!" & vbNewLine & Lng("SHL00038") & "?" & vbNewLine & vbNewLine & Lng("SHL00039") & ":" & vbNewLine & mList, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.No Then
                        IsValidate = False
                    End If
                End If

            End With
        End If
    End Function

    ''' <summary>
    ''' Only the quantity column of data rows is checked, and only while a cell is being edited.
    ''' Empty or numeric text passes; anything else shows an error and sets Cancel, so the cell
    ''' stays in edit mode until corrected.
    ''' </summary>
    Private Sub FGridIngredients_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles FGridIngredients.CellValidating
        If e.ColumnIndex = 3 And e.RowIndex > -1 Then
            If FGridIngredients.EditingControl IsNot Nothing Then
                If Not (IsNumeric(FGridIngredients.EditingControl.Text) Or FGridIngredients.EditingControl.Text = "") Then
                    MsgBox(Lng("ERR00010") & " '" & FGridIngredients.Columns(3).HeaderText & "'!" & vbNewLine & Lng("ERR00014") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                    e.Cancel = True
                End If
            End If
        End If
    End Sub


End Class
