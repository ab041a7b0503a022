Imports FirebirdSql.Data.FirebirdClient

Public Class FEditMenu

    Private Sub FEditMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Text = "_Jídelní menu" Then LokalForm(Me)

        xGlobal.NactiTagy(FTag)
        FTag.Text = ""
        FGrid.Rows.Clear()
        ' A fresh record: a new menu starts from empty values and today's date.
        CashMenu = New RecMenuAvanced
        CashMenu.Date_ = CStr(Now)

        ' An empty FID means a new menu, any other value is the DININGMENU rID to edit.
        If FID.Text <> "" Then
            Main.CashMenuDataTable = Nothing
            NacteniMenuQuick(FID.Text)

            FTName.Text = GetFieldValueMenu("RNAME")
            FTNote.Text = GetFieldValueMenu("RNOTE")
            FTCategory.Text = xFunction.GetCategories(True, False, ",", False)
            xGlobal.LoadTags(FTagsList, FID.Text, True)

            ' SaveMenu rewrites every column of the menu row, so the values this form does not
            ' edit are carried over from the stored menu.
            With CashMenu
                .Rating = mCInt(GetFieldValueMenu("RRATING"))
                .Time = mCInt(GetFieldValueMenu("RTIME"))
                .Difficulty = mCInt(GetFieldValueMenu("RDIFFICULTY"))
                .IsVerifing = mCBool(GetFieldValueMenu("RVERIFING"))
                .IsCheck = mCBool(GetFieldValueMenu("RCHECK"))
                .IsSending = mCBool(GetFieldValueMenu("RSENDING"))
                .Favourite = mCBool(GetFieldValueMenu("RFAVOURITE"))
                .Date_ = eIntegerToDate(mCInt(GetFieldValueMenu("RDATE")))
                .UserItem1 = mConvertUserFieldToStr(mCInt(GetFieldValueMenu("RUSERITEM1_ID")), 1)
                .UserItem2 = mConvertUserFieldToStr(mCInt(GetFieldValueMenu("RUSERITEM2_ID")), 2)
                .UserItem3 = mConvertUserFieldToStr(mCInt(GetFieldValueMenu("RUSERITEM3_ID")), 3)
                .SubCategory = CStr(GetFieldValueMenu("RSUBCATEGORY_ID"))
                .EnergyValue = mCInt(GetFieldValueMenu("RENERGYVALUE"))
                .Protein = mCDbl(GetFieldValueMenu("RPROTEIN"))
                .Carbohydrate = mCDbl(GetFieldValueMenu("RCARBOHYDRATE"))
                .Fats = mCDbl(GetFieldValueMenu("RFATS"))
            End With

            ' Grid columns: 0 DININGMENUROWS rID (kept so SaveMenu updates the row), 1 recipe ID,
            ' 2 recipe name.
            If Main.CashMenuRowDataTable IsNot Nothing Then
                For Each mRow As DataRow In Main.CashMenuRowDataTable.Select("", "RLIST ASC")
                    FGrid.Rows.Add(Trim(mRow("RID").ToString), Trim(mRow("RRECIPE_ID").ToString), mGetRecipeName(Trim(mRow("RRECIPE_ID").ToString)))
                Next
            End If
        Else
            FTName.Text = ""
            FTNote.Text = ""
            FTCategory.Text = ""
            FTagsList.Items.Clear()
        End If

        ' Recipes preset by the caller (calendar, recipe list) are appended to the menu.
        If FSelectRecipesID.Text <> "" Then mAddRecipesToGrid(FSelectRecipesID.Text)

        ShowSelectCategories(FTCategory.Text, TextBox1, True)
        FTName.Select()

        SendGAnalytics("FEditMenu", "Load", "", "", "")
    End Sub

    Private Sub FEditMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The preset list is used once, so a later opening does not add the same recipes again.
        FSelectRecipesID.Text = ""
    End Sub

    ''' <summary>
    ''' Adds one grid row per recipe ID of the comma list, as a new menu row (empty row ID).
    ''' </summary>
    Private Sub mAddRecipesToGrid(ByVal mIDs As String)
        For Each mIDRecipe As String In Split(mIDs, ",")
            If Trim(mIDRecipe) <> "" Then
                FGrid.Rows.Add("", Trim(mIDRecipe), mGetRecipeName(Trim(mIDRecipe)))
            End If
        Next
    End Sub

    Private Function mGetRecipeName(ByVal mIDRecipe As String) As String
        Dim mResult As String = ""
        Try
            If Firebird.OpenSQLConnection("") = True Then
                Using mCommand As New FbCommand("SELECT RNAME FROM RECIPE WHERE RID = @RID", Firebird.myConnection)
                    mCommand.Parameters.AddWithValue("@RID", mIDRecipe)
                    Dim mValue As Object = mCommand.ExecuteScalar()
                    If mValue IsNot Nothing Then mResult = UnCleanString(mValue.ToString)
                End Using
            End If
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
        Return mResult
    End Function

    ''' <summary>
    ''' Swaps the selected row with its neighbour (mStep -1 up, +1 down).
    ''' </summary>
    Private Sub mMoveRow(ByVal mStep As Integer)
        Dim mRow As Integer = FSelectRowGrid(FGrid)
        Dim mValue As Object
        If mRow < 0 Or mRow + mStep < 0 Or mRow + mStep > FGrid.Rows.Count - 1 Then Exit Sub
        For mI As Integer = 0 To FGrid.Columns.Count - 1
            mValue = FGrid.Item(mI, mRow).Value
            FGrid.Item(mI, mRow).Value = FGrid.Item(mI, mRow + mStep).Value
            FGrid.Item(mI, mRow + mStep).Value = mValue
        Next
        FGrid.CurrentCell = FGrid.Item(2, mRow + mStep)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With FCategory
            .FIsMenu.Checked = True
            .FTextValues.Text = FTCategory.Text
            .FLoadTree.Checked = True
            .FChildCheck.Checked = False
            .ShowDialog(Me)

            ' An empty result leaves the categories unchanged. "DELALL" clears them.
            If .FTextValues.Text <> "" Then
                If .FTextValues.Text = "DELALL" Then
                    FTCategory.Text = ""
                Else
                    FTCategory.Text = .FTextValues.Text
                End If
            End If
            ' The recipe callers of FCategory do not set FIsMenu, so it is put back.
            .FIsMenu.Checked = False
        End With
        ShowSelectCategories(FTCategory.Text, TextBox1, True)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(FTag.Text) <> "" Then
            If Not FTagsList.Items.Contains(Trim(FTag.Text)) Then FTagsList.Items.Add(Trim(FTag.Text))
        End If
        FTag.Text = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If FTagsList.SelectedIndex > -1 Then FTagsList.Items.RemoveAt(FTagsList.SelectedIndex)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The picker keeps its selection between openings, so it is emptied first; FAddRecipe
        ' writes the chosen IDs to FSelectRecipesID on OK and leaves it untouched on Storno.
        FSelectRecipesID.Text = ""
        ReDim FAddRecipe.mSelectedID(0)
        FAddRecipe.fGridColorSelect(True)
        FAddRecipe.ShowDialog(Me)
        mAddRecipesToGrid(FSelectRecipesID.Text)
        FSelectRecipesID.Text = ""
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim mRow As Integer = FSelectRowGrid(FGrid)
        If mRow > -1 Then FGrid.Rows.RemoveAt(mRow)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        mMoveRow(-1)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        mMoveRow(1)
    End Sub

    Private Sub FBOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBOK.Click
        If Not mItemValidate(FTName, "") Then Exit Sub

        CashMenu.Id = FID.Text
        CashMenu.Name = FTName.Text
        CashMenu.Note = FTNote.Text
        CashMenu.Category = FTCategory.Text
        CashMenu.TagList = SetTagItem(FTagsList)

        ' Rows keep the grid order; SaveMenu numbers rList itself.
        ReDim CashMenu.Recipes(FGrid.Rows.Count - 1)
        For mI As Integer = 0 To FGrid.Rows.Count - 1
            CashMenu.Recipes(mI).Id = CStr(FGrid.Item(0, mI).Value)
            CashMenu.Recipes(mI).RecipeID = CStr(FGrid.Item(1, mI).Value)
            CashMenu.Recipes(mI).List = mI + 1
        Next

        If SaveMenu() = "OK" Then
            ' The cached menu tables are stale now, the next preview reloads them.
            Main.CashMenuDataTable = Nothing
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub FBStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBStorno.Click
        Me.Close()
    End Sub

End Class
