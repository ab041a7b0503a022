Partial Public Class FEditRecipe
    Inherits System.Windows.Forms.Form

#Region "editor surovin pod tabulkou"

    ''' <summary>
    ''' The row the ingredient editor works on: the current row, or row 0 when the grid has rows
    ''' but no current row (the same rule as mIndexCellGrid), or -1 for an empty grid. The global
    ''' mGridRowIndex is not touched.
    ''' </summary>
    Private Function mIngredientRow() As Integer
        If FGridIngredients.CurrentRow IsNot Nothing Then Return FGridIngredients.CurrentRow.Index
        If FGridIngredients.RowCount > 0 Then Return 0
        Return -1
    End Function

    ''' <summary>
    ''' Shows the current grid row in the editor controls (title or ingredient layout). The editor
    ''' events do not write back while mNoAutoChange is set. mFocus moves the focus into the editor.
    ''' </summary>
    Public Sub F_RefreshData(ByVal mFocus As Boolean)
        Dim mRow As Integer = mIngredientRow()
        Dim mIsTitle As Boolean
        If mRow < 0 Then Exit Sub

        mNoAutoChange = True
        With FGridIngredients
            mIsTitle = (.Item(1, mRow).Value = True)
            Ingredient_Quantity.Value = CDec(Math.Min(mCDbl(CStr(.Item(3, mRow).Value)), Ingredient_Quantity.Maximum))
            Ingredient_Unit.Text = CStr(.Item(4, mRow).Value)
            Ingredient_Ingredient.Text = CStr(.Item(5, mRow).Value)
            Ingredient_Note.Text = CStr(.Item(6, mRow).Value)
            Ingredient_TitleText.Text = CStr(.Item(5, mRow).Value)
        End With
        EditModeIngredient(mIsTitle)
        mNoAutoChange = False

        If mFocus Then
            If mIsTitle Then Ingredient_TitleText.Focus() Else Ingredient_Quantity.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes one editor field into the current row: 1 quantity (column 3), 2 unit (4),
    ''' 3 ingredient (5), 4 note (6), 5 title text (5). Only a real change marks the recipe as
    ''' changed.
    ''' </summary>
    Public Sub F_WriteDataToGrid(ByVal mMode As Integer)
        Dim mRow As Integer = mIngredientRow()
        Dim mColumn As Integer
        Dim mText As String
        If mNoAutoChange Or mRow < 0 Then Exit Sub

        Select Case mMode
            Case 1
                mColumn = 3
                mText = mGetQuantity(CStr(CDbl(Ingredient_Quantity.Value)))
            Case 2
                mColumn = 4
                mText = Ingredient_Unit.Text
            Case 3
                mColumn = 5
                mText = Ingredient_Ingredient.Text
            Case 4
                mColumn = 6
                mText = Ingredient_Note.Text
            Case 5
                mColumn = 5
                mText = Ingredient_TitleText.Text
            Case Else
                Exit Sub
        End Select

        If CStr(FGridIngredients.Item(mColumn, mRow).Value) <> mText Then
            FGridIngredients.Item(mColumn, mRow).Value = mText
            IsChangeItems = True
            ' The quantity decides the icon in column 2.
            If mMode = 1 Then F_ShowIcons(mRow)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the icons of a row (-1 = current row): title/quantity and picture through
    ''' IngredientsImages, and the nutrition link in column 9.
    ''' </summary>
    Public Sub F_ShowIcons(ByVal mRow As Integer)
        If mRow = -1 Then mRow = mIngredientRow()
        If mRow > -1 And mRow < FGridIngredients.RowCount Then
            IngredientsImages(mRow)
            FGActualizeNutritionPicture(mRow)
        End If
    End Sub

    ''' <summary>
    ''' Column 9 shows oklink when the ingredient name has a nutrition value (directly or through
    ''' NUTRITIONLINK), kolink when it has none, and nothing for titles and empty rows. A click on
    ''' the icon opens FLinkNutrition (FGridIngredients_CellContentClick).
    ''' </summary>
    Public Sub FGActualizeNutritionPicture(ByVal mRow As Integer)
        If mRow < 0 Or mRow >= FGridIngredients.RowCount Then Exit Sub
        With FGridIngredients
            If .Item(1, mRow).Value = True Or Trim(CStr(.Item(5, mRow).Value)) = "" Then
                .Item(9, mRow).Value = My.Resources.null
            ElseIf GetIngredientInNutrition(Trim(CStr(.Item(5, mRow).Value)), 0, "")(0) <> "" Then
                .Item(9, mRow).Value = My.Resources.oklink
            Else
                .Item(9, mRow).Value = My.Resources.kolink
            End If
        End With
    End Sub

    ''' <summary>
    ''' Alt+Up / Alt+Down in the grid: swaps the current row with the one above or below. With
    ''' mMove the current cell follows the moved row.
    ''' </summary>
    Public Sub mUpRow(ByVal mMove As Boolean)
        Dim mRow As Integer = mIngredientRow()
        If mRow > 0 Then mSwapIngredientRows(mRow, mRow - 1, mMove)
    End Sub

    Public Sub mDownRow(ByVal mMove As Boolean)
        Dim mRow As Integer = mIngredientRow()
        If mRow > -1 And mRow < FGridIngredients.RowCount - 1 Then mSwapIngredientRows(mRow, mRow + 1, mMove)
    End Sub

    Private Sub mSwapIngredientRows(ByVal mFrom As Integer, ByVal mTo As Integer, ByVal mMove As Boolean)
        Dim tValue As Object
        With FGridIngredients
            For mColumn As Integer = 0 To .ColumnCount - 1
                tValue = .Item(mColumn, mTo).Value
                .Item(mColumn, mTo).Value = .Item(mColumn, mFrom).Value
                .Item(mColumn, mFrom).Value = tValue
            Next
            If mMove Then .CurrentCell = .Item(3, mTo)
        End With
        IsChangeItems = True
    End Sub

    ''' <summary>
    ''' Sums the nutrition values linked to the ingredient names of the grid into TmpDataRecipe
    ''' (EnergyValue, Protein, Carbohydrate, Fats). As in GetEnergyValueRecipe, every linked
    ''' ingredient counts once and its energy is turned from kcal into kJ (x 4.18).
    ''' </summary>
    Public Sub mReloadEnergyValues()
        Dim mNutrition() As String
        TmpDataRecipe.EnergyValue = 0
        TmpDataRecipe.Protein = 0
        TmpDataRecipe.Carbohydrate = 0
        TmpDataRecipe.Fats = 0
        With FGridIngredients
            For mI As Integer = 0 To .RowCount - 1
                If .Item(1, mI).Value <> True And Trim(CStr(.Item(5, mI).Value)) <> "" Then
                    mNutrition = GetIngredientInNutrition(Trim(CStr(.Item(5, mI).Value)), 0, "")
                    If mNutrition(0) <> "" Then
                        TmpDataRecipe.EnergyValue += Math.Round(mCDbl(mNutrition(1)) * 4.18, 0)
                        TmpDataRecipe.Protein += mCDbl(mNutrition(2))
                        TmpDataRecipe.Carbohydrate += mCDbl(mNutrition(3))
                        TmpDataRecipe.Fats += mCDbl(mNutrition(4))
                    End If
                End If
            Next
        End With
        TmpDataRecipe.Protein = Math.Round(TmpDataRecipe.Protein, 2)
        TmpDataRecipe.Carbohydrate = Math.Round(TmpDataRecipe.Carbohydrate, 2)
        TmpDataRecipe.Fats = Math.Round(TmpDataRecipe.Fats, 2)
    End Sub

    Private Sub Ingredient_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ingredient_Quantity.ValueChanged, Ingredient_Quantity.LostFocus, _
            Ingredient_Unit.TextChanged, Ingredient_Unit.SelectedIndexChanged, Ingredient_Ingredient.TextChanged, Ingredient_Note.TextChanged, Ingredient_TitleText.TextChanged
        ' Reading Ingredient_Quantity.Value on LostFocus also takes over a typed, not yet confirmed
        ' number, because the grid (CausesValidation off) does not validate it.
        If sender Is Ingredient_Quantity Then
            F_WriteDataToGrid(1)
        ElseIf sender Is Ingredient_Unit Then
            F_WriteDataToGrid(2)
        ElseIf sender Is Ingredient_Ingredient Then
            F_WriteDataToGrid(3)
        ElseIf sender Is Ingredient_Note Then
            F_WriteDataToGrid(4)
        Else
            F_WriteDataToGrid(5)
        End If
    End Sub

    Private Sub Ingredient_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ingredient_Ingredient.LostFocus, Ingredient_Unit.LostFocus
        ' The nutrition link depends on the ingredient name, so its icon is refreshed when the
        ' editing of the name ends and not on every key.
        F_ShowIcons(-1)
    End Sub

    Private Sub Ingredient_Quantity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ingredient_Quantity.GotFocus
        Ingredient_Quantity.Select(0, Ingredient_Quantity.Text.Length)
    End Sub

    ''' <summary>
    ''' Enter moves through quantity, unit, ingredient and note. Enter in the note or the title
    ''' goes to the next row, adding one after the last row.
    ''' </summary>
    Private Sub Ingredient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ingredient_Quantity.KeyDown, Ingredient_Unit.KeyDown, _
            Ingredient_Ingredient.KeyDown, Ingredient_Note.KeyDown, Ingredient_TitleText.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        If sender Is Ingredient_Quantity Then
            Ingredient_Unit.Focus()
        ElseIf sender Is Ingredient_Unit Then
            Ingredient_Ingredient.Focus()
        ElseIf sender Is Ingredient_Ingredient Then
            Ingredient_Note.Focus()
        Else
            Dim mRow As Integer = mIngredientRow()
            If mRow = FGridIngredients.RowCount - 1 Then FGridIngredients.Rows.Add(1)
            FGridIngredients.CurrentCell = FGridIngredients.Item(3, mRow + 1)
            F_RefreshData(True)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button4.Click
        ' "X" empties the editor fields; their change events write the empty values into the row.
        If sender Is Button3 Then
            Ingredient_Quantity.Value = 0
            Ingredient_Unit.Text = ""
            Ingredient_Ingredient.Text = ""
            Ingredient_Note.Text = ""
            Ingredient_Quantity.Focus()
        Else
            Ingredient_TitleText.Text = ""
            Ingredient_TitleText.Focus()
        End If
        F_ShowIcons(-1)
    End Sub

    ''' <summary>
    ''' "Přidat rychle": the ingredients typed or pasted into FAddQuickIngredients are split by
    ''' eReformatIngredients and added as rows. An empty last row is replaced.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim mIngredients() As Main.Ingredients = Nothing
        Dim mRow As Integer
        With FAddQuickIngredients
            .FIngredients.Text = ""
            .FIsStorno.Checked = True
            .ShowDialog(Me)
            If .FIsStorno.Checked Or Trim(.FIngredients.Text) = "" Then Exit Sub
            eReformatIngredients(.FIngredients.Text, mIngredients)
        End With

        With FGridIngredients
            mRow = .RowCount - 1
            If mRow > -1 AndAlso CStr(.Item(3, mRow).Value) = "" AndAlso CStr(.Item(5, mRow).Value) = "" Then .Rows.RemoveAt(mRow)
            For mI As Integer = 0 To UBound(mIngredients)
                mRow = .Rows.Add()
                .Item(1, mRow).Value = mIngredients(mI).IsTitle
                .Item(3, mRow).Value = mIngredients(mI).Quantity
                .Item(4, mRow).Value = mIngredients(mI).Unit
                .Item(5, mRow).Value = mIngredients(mI).Text
                .Item(6, mRow).Value = mIngredients(mI).Note
                F_ShowIcons(mRow)
            Next
        End With
        IsChangeItems = True
        F_RefreshData(False)
    End Sub

#End Region

#Region "postup"

    Public Sub LoadProcedures()
        LoadProceduresFromStr(CStr(GetFieldValueRecipe("RPROCEDURE", False)))
    End Sub

    ''' <summary>
    ''' Fills FGridProcedures from the procedure XML (or plain text) as SaveRecipe stores it:
    ''' column 0 text, 1 icon, 2 picture file. The first step is selected, which shows it in
    ''' FTextProcedures.
    ''' </summary>
    Public Sub LoadProceduresFromStr(ByVal mProcedureText As String)
        Dim mProcedures() As Main.Procedure = xFunction.GetProceduresFromXML(mProcedureText)
        FGridProcedures.Rows.Clear()
        For mI As Integer = 0 To UBound(mProcedures)
            FGridProcedures.Rows.Add(mProcedures(mI).Text, FImagesGrid.Images(0), mProcedures(mI).Picture)
            ProceduresImages(mI)
        Next
        FGridProcedures.Rows(0).Selected = True
    End Sub

    Private Sub FGridProcedures_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FGridProcedures.SelectionChanged
        Dim mRow As Integer = FSelectRowGrid(FGridProcedures)
        If mRow > -1 Then
            mNoAutoChange = True
            FTextProcedures.Text = CStr(FGridProcedures.Item(0, mRow).Value)
            mNoAutoChange = False
        End If
    End Sub

    Private Sub FTextProcedures_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTextProcedures.TextChanged
        ' FTextProcedures edits the text of the selected step.
        If mNoAutoChange Then Exit Sub
        Dim mRow As Integer = FSelectRowGrid(FGridProcedures)
        If mRow > -1 Then FGridProcedures.Item(0, mRow).Value = FTextProcedures.Text
        IsChangeItems = True
    End Sub

#End Region

#Region "hodnocení, obrázek, štítky, kategorie"

    ''' <summary>
    ''' Lights the first mValue stars of the rating (FRatA1-5) or, with mDifficulty, of the
    ''' difficulty (FRatB1-5). With mSelect the lit stars use rating_select and nothing is stored;
    ''' otherwise they use rating_on and the value goes to FTRatingA / FTRatingB, which FBOK saves.
    ''' </summary>
    Public Sub SetDisplayRatingOn(ByVal mValue As Integer, ByVal mSelect As Boolean, ByVal mDifficulty As Boolean)
        Dim mStars() As PictureBox
        If mDifficulty Then
            mStars = New PictureBox() {FRatB1, FRatB2, FRatB3, FRatB4, FRatB5}
        Else
            mStars = New PictureBox() {FRatA1, FRatA2, FRatA3, FRatA4, FRatA5}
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
        If Not mSelect Then
            If mDifficulty Then FTRatingB.Value = mValue Else FTRatingA.Value = mValue
        End If
    End Sub

    Private Sub FRat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FRatA1.Click, FRatA2.Click, FRatA3.Click, FRatA4.Click, FRatA5.Click, _
            FRatB1.Click, FRatB2.Click, FRatB3.Click, FRatB4.Click, FRatB5.Click
        ' The star number is the last character of the name (FRatA3 = 3); "B" marks difficulty.
        Dim mName As String = CType(sender, PictureBox).Name
        Dim mDifficulty As Boolean = (Mid(mName, 5, 1) = "B")
        SetDisplayRatingOn(CInt(Strings.Right(mName, 1)), False, mDifficulty)
        ' The chosen stars flash as rating_select until TimerA / TimerB shows the stored value.
        SetDisplayRatingOn(CInt(Strings.Right(mName, 1)), True, mDifficulty)
        If mDifficulty Then TimerB.Start() Else TimerA.Start()
        IsChangeItems = True
    End Sub

    Private Sub TimerA_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerA.Tick, TimerB.Tick
        DirectCast(sender, System.Windows.Forms.Timer).Stop()
        If sender Is TimerA Then
            SetDisplayRatingOn(CInt(FTRatingA.Value), False, False)
        Else
            SetDisplayRatingOn(CInt(FTRatingB.Value), False, True)
        End If
    End Sub

    ''' <summary>
    ''' WFPicture is a WebBrowser: it opens the picture file itself, or ErrorPicture.jpg / Null.gif
    ''' (mValidPicture) when the file is missing or no name is given.
    ''' </summary>
    Public Sub mfLoadPicture(ByVal mBrowser As WebBrowser, ByVal mPicture As String)
        mBrowser.Navigate(mValidPicture(mPicture))
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The label typed or chosen in FTag is added; with FTag empty, FAddTag offers the stored
        ' labels and the checked ones are added.
        If Trim(FTag.Text) <> "" Then
            If Not FTagsList.Items.Contains(Trim(FTag.Text)) Then FTagsList.Items.Add(Trim(FTag.Text))
            FTag.Text = ""
        Else
            FAddTag.ShowDialog(Me)
            For Each mItem As Object In FAddTag.FTagList.CheckedItems
                If Not FTagsList.Items.Contains(mItem) Then FTagsList.Items.Add(mItem)
            Next
        End If
        IsChangeItems = True
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If FTagsList.SelectedIndex > -1 Then
            FTagsList.Items.RemoveAt(FTagsList.SelectedIndex)
            IsChangeItems = True
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        With FCategory
            .FTextValues.Text = FTCategory.Text
            .FLoadTree.Checked = True
            .FChildCheck.Checked = False
            .ShowDialog(Me)

            ' An empty result (Storno) leaves the categories unchanged. "DELALL" clears them.
            If .FTextValues.Text <> "" Then
                If .FTextValues.Text = "DELALL" Then FTCategory.Text = "" Else FTCategory.Text = .FTextValues.Text
                IsChangeItems = True
            End If
        End With
        GlobalProcedurs.ShowSelectCategories(FTCategory.Text, TextBox1, False)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' "Vypočítat": the nutrition fields take the values summed from the ingredients.
        mReloadEnergyValues()
        FTEnergyValue.Value = TmpDataRecipe.EnergyValue
        FTProtein.Value = TmpDataRecipe.Protein
        FTCarbohydrate.Value = TmpDataRecipe.Carbohydrate
        FTFats.Value = TmpDataRecipe.Fats
    End Sub

    ''' <summary>
    ''' Any edit of these fields marks the recipe as changed, which FormClosing asks about.
    ''' </summary>
    Private Sub mFieldChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTAuthor.TextChanged, FTBodyCount.ValueChanged, FTCountry.SelectedIndexChanged, _
            FTDate.ValueChanged, FTEnergyValue.ValueChanged, FTEnergyValue.Validated, FTCarbohydrate.Validated, FTFats.Validated, FTProtein.Validated, _
            FTFavourite.CheckedChanged, FTIsBio.CheckedChanged, FTLanguage.SelectedIndexChanged, FTNote.TextChanged, FTSearchText.TextChanged, _
            FTSubCategory.SelectedIndexChanged, FTTime_hour.ValueChanged, FTTime_min.ValueChanged, FTUnit.SelectedIndexChanged, _
            FTUserItem1.SelectedIndexChanged, FTUserItem2.SelectedIndexChanged, FTUserItem3.SelectedIndexChanged, FTVideo.TextChanged, _
            FTWWW1.TextChanged, FTWww.TextChanged
        IsChangeItems = True
    End Sub

#End Region

End Class
