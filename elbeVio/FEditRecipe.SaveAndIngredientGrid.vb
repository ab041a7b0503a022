' Saves the recipe editor and runs its ingredient grid. The OK handler validates the form, copies
' every control into the shared TmpDataRecipe record and reconciles typed nutrition values with
' recalculated ones. It turns procedure rows into an XML string and ingredient rows into an array,
' then calls SaveRecipe and closes the form on success. Grid handlers delete, insert and move rows
' from the keyboard and open a nutrition-link dialog from column 9. EditModeIngredient switches a
' row between a title and a normal ingredient. Most handlers set IsChangeItems, which IsEditFields
' reports and the save uses to reset the sending flag.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Xml, System.Text.RegularExpressions, elbeVio.Main
Imports System.Globalization.CultureInfo

Partial Public Class FEditRecipe
    Inherits System.Windows.Forms.Form

#Region "uloží recept"
    Private Sub FBOK_Click(sender As System.Object, e As System.EventArgs) Handles FBOK.Click
        ' EndEdit commits a cell that is still being edited, so the last typed value reaches
        ' Validace and the copy below instead of being lost.
        FGridIngredients.EndEdit()
        FTInfoBar.Visible = True
        FTInfoBar.Text = Lng("EDR00047") & "..."
        ' Refresh repaints the status text at once, because the whole save runs on the UI thread
        ' and the label would otherwise not update until the handler returns.
        FTInfoBar.Refresh()
        Dim mI As Integer, mX As String = ""

        If Validace() = True Then
            FTInfoBar.Text = Lng("EDR00048") & "..."
            FTInfoBar.Refresh()
            ' The "_IMPORT_" id leaves Id empty; an empty Id is also what triggers the duplicate
            ' check before saving and the clearing of the main form's import list afterwards.
            If FID.Text = "_IMPORT_" Then
                TmpDataRecipe.Id = "" 'nové id z databáze
            Else
                TmpDataRecipe.Id = FID.Text
            End If

            'základní položky
            TmpDataRecipe.Name = FTName.Text
            TmpDataRecipe.Author = FTAuthor.Text
            TmpDataRecipe.BodyCount = FTBodyCount.Value
            TmpDataRecipe.Category = FTCategory.Text

            ' SelectedIndex is -1 when nothing is chosen; that case is stored as 0, so the
            ' subcategory is never negative.
            If FTSubCategory.SelectedIndex = -1 Then TmpDataRecipe.SubCategory = 0 Else TmpDataRecipe.SubCategory = FTSubCategory.SelectedIndex

            TmpDataRecipe.Country = eCountryToID(FTCountry.Text)
            TmpDataRecipe.Date_ = FTDate.Text 'datum záznamu
            'hodnoty
            TmpDataRecipe.EnergyValue = FTEnergyValue.Value
            TmpDataRecipe.Carbohydrate = FTCarbohydrate.Value
            TmpDataRecipe.Fats = FTFats.Value
            TmpDataRecipe.Protein = FTProtein.Value

            ' Called after the typed nutrition values are copied in, so the comparison below
            ' detects any value that mReloadEnergyValues left different from what the user typed.
            mReloadEnergyValues()

            'kontrola hodnot 
            If (TmpDataRecipe.EnergyValue <> FTEnergyValue.Value _
                Or TmpDataRecipe.Fats <> CDbl(FTFats.Value) _
                Or TmpDataRecipe.Carbohydrate <> CDbl(FTCarbohydrate.Value) _
                Or TmpDataRecipe.Protein <> CDbl(FTProtein.Value)) And FTEnergyValue.Value > 0 Then
                ' Reached only when some value differs and the typed energy is above zero; e.g.
                ' typed 1200 kJ against recalculated 1150 kJ shows "1200 (1150) kJ". Yes keeps the
                ' typed figures, No writes the recalculated ones back into the controls.
                Dim tMen As String = ""
                tMen = Lng("EDR00086") + "." + vbNewLine + vbNewLine
                tMen += Lng("EDR00075") + ": " + CStr(FTEnergyValue.Value) + " (" + CStr(TmpDataRecipe.EnergyValue) + ") kJ" + vbNewLine
                tMen += Lng("EDR00083") + ": " + CStr(FTProtein.Value) + " (" + CStr(TmpDataRecipe.Protein) + ") g" + vbNewLine
                tMen += Lng("EDR00084") + ": " + CStr(FTCarbohydrate.Value) + " (" + CStr(TmpDataRecipe.Carbohydrate) + ") g" + vbNewLine
                tMen += Lng("EDR00085") + ": " + CStr(FTFats.Value) + " (" + CStr(TmpDataRecipe.Fats) + ") g" + vbNewLine + vbNewLine
                tMen += Lng("EDR00087") + vbNewLine + vbNewLine
                tMen += Lng("EDR00088") + "?"

                If MsgBox(tMen, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
                    'ponecham jak vloženo
                    TmpDataRecipe.EnergyValue = FTEnergyValue.Value
                    TmpDataRecipe.Fats = FTFats.Value
                    TmpDataRecipe.Carbohydrate = FTCarbohydrate.Value
                    TmpDataRecipe.Protein = FTProtein.Value
                Else
                    'nahradím původní
                    FTEnergyValue.Value = TmpDataRecipe.EnergyValue
                    FTFats.Value = TmpDataRecipe.Fats
                    FTCarbohydrate.Value = TmpDataRecipe.Carbohydrate
                    FTProtein.Value = TmpDataRecipe.Protein
                End If
            Else
                ' Also taken when the typed energy is 0, so an empty energy field is silently
                ' replaced by the recalculated figures, together with the other three values.
                FTEnergyValue.Value = TmpDataRecipe.EnergyValue
                FTFats.Value = TmpDataRecipe.Fats
                FTCarbohydrate.Value = TmpDataRecipe.Carbohydrate
                FTProtein.Value = TmpDataRecipe.Protein
            End If


            'další hodnoty
            TmpDataRecipe.Difficulty = CInt(FTRatingB.Value)
            TmpDataRecipe.Favourite = FTFavourite.Checked
            TmpDataRecipe.IsBIO = FTIsBio.Checked
            TmpDataRecipe.IsErrorRecipe = FTIsErrorRecipe.Checked
            ' Stored inverted: a checked FTNotConversion box saves IsNoConversion as False.
            TmpDataRecipe.IsNoConversion = Not FTNotConversion.Checked
            TmpDataRecipe.IsOnlineRecipe = FTIsOnline.Checked
            TmpDataRecipe.IsVerifing = FTVerifing.Checked
            TmpDataRecipe.Note = FTNote.Text
            TmpDataRecipe.Picture = FTPictureInfo.Text
            TmpDataRecipe.PictureAuthor = FTAuthorPictureInfo.Text
            TmpDataRecipe.Video = FTVideo.Text
            TmpDataRecipe.Rating = CInt(FTRatingA.Value)
            TmpDataRecipe.SearchText = FTSearchText.Text
            ' Time is kept in minutes, e.g. 1 hour and 30 minutes gives 30 + 1 * 60 = 90.
            TmpDataRecipe.Time = FTTime_min.Value + (FTTime_hour.Value * 60)
            TmpDataRecipe.Unit = FTUnit.Text
            TmpDataRecipe.Language = FTLanguage.Text
            TmpDataRecipe.TagList = SetTagItem(FTagsList)

            'uživatelské položky
            If Main.App.UserFieldDefVisible1 Then TmpDataRecipe.UserItem1 = FTUserItem1.Text
            ' Each user field is copied only when its definition is visible, so a hidden field
            ' keeps whatever value TmpDataRecipe already held.
            If Main.App.UserFieldDefVisible2 Then TmpDataRecipe.UserItem2 = FTUserItem2.Text
            If Main.App.UserFieldDefVisible3 Then TmpDataRecipe.UserItem3 = FTUserItem3.Text

            TmpDataRecipe.WWW = FTWww.Text

            'Save procedures
            ReDim TmpDataRecipe.Procedures(0)
            ' Procedures was just reset to one empty element; an online recipe keeps it that way
            ' and stores an empty procedure string.
            If TmpDataRecipe.IsOnlineRecipe Then
                TmpDataRecipe.Procedure_Temp = ""
            Else
                With FGridProcedures
                    ' XML is built when there is more than one row or the first row has a picture
                    ' in column 2; otherwise the single row's text from column 0 is stored as
                    ' plain text, not XML.
                    If .Rows.Count > 1 Or .Item(2, 0).Value <> "" Then
                        ' The header declares windows-1250; the string is built in memory and
                        ' nothing here encodes it.
                        TmpDataRecipe.Procedure_Temp = "<?xml version=""1.0"" encoding=""windows-1250""?><RP>"
                        Dim mJ As Integer = 0
                        For mI = 0 To .Rows.Count - 1
                            ' Rows with neither text nor picture are skipped, and mJ counts only
                            ' kept rows so the array has no gaps; e.g. rows "Boil", "", "Serve"
                            ' give Procedures(0) and (1) and two P elements. Text goes into CDATA,
                            ' while the picture path is written raw into I.
                            If .Item(0, mI).Value <> "" Or .Item(2, mI).Value <> "" Then
                                ReDim Preserve TmpDataRecipe.Procedures(mJ)
                                TmpDataRecipe.Procedures(mJ).Text = CStr(.Item(0, mI).Value)
                                TmpDataRecipe.Procedures(mJ).Picture = CStr(.Item(2, mI).Value)
                                mJ += 1
                                TmpDataRecipe.Procedure_Temp = TmpDataRecipe.Procedure_Temp & "<P><T><![CDATA[" & .Item(0, mI).Value & "]]></T><I>" & .Item(2, mI).Value & "</I></P>"
                            End If
                        Next
                        TmpDataRecipe.Procedure_Temp += "</RP>"
                    Else
                        'prázdný postup
                        TmpDataRecipe.Procedure_Temp = CStr(FGridProcedures.Item(0, 0).Value)
                    End If
                End With
            End If

            'Save Ingredients
            ReDim TmpDataRecipe.Ingredients_(0)
            If TmpDataRecipe.IsOnlineRecipe = False Then 'pokud není online recept
                Dim mJ As Integer = 0
                mX = ""
                ' Ingredients_ was reset to one empty element, so an online recipe or a grid with
                ' no filled rows saves that single default entry.
                For mI = 0 To FGridIngredients.Rows.Count - 1
                    With FGridIngredients 'zapíšu suroviny do pole
                        ' A row is kept if quantity, unit, text, note or picture is non-empty; an
                        ' id or title flag alone does not keep it. Kept rows are packed from index
                        ' 0 via mJ.
                        If .Item(3, mI).Value <> "" Or .Item(4, mI).Value <> "" Or .Item(5, mI).Value <> "" Or .Item(6, mI).Value <> "" Or .Item(8, mI).Value <> "" Then
                            ReDim Preserve TmpDataRecipe.Ingredients_(mJ)

                            TmpDataRecipe.Ingredients_(mJ).id = CStr(.Item(0, mI).Value)
                            TmpDataRecipe.Ingredients_(mJ).IsTitle = CBool(.Item(1, mI).Value)
                            TmpDataRecipe.Ingredients_(mJ).Picture = CStr(.Item(8, mI).Value)
                            TmpDataRecipe.Ingredients_(mJ).Quantity = CStr(.Item(3, mI).Value)
                            TmpDataRecipe.Ingredients_(mJ).Unit = CStr(.Item(4, mI).Value)
                            ' Text and note are trimmed, while quantity and unit are stored
                            ' exactly as typed.
                            TmpDataRecipe.Ingredients_(mJ).Text = Trim(CStr(.Item(5, mI).Value))
                            TmpDataRecipe.Ingredients_(mJ).Note = Trim(CStr(.Item(6, mI).Value))

                            'surovina
                            mJ += 1
                        End If
                    End With
                Next

                ' If energy is still zero after the reconciliation above, it is computed from the
                ' saved ingredient array.
                If TmpDataRecipe.EnergyValue = 0 Then
                    TmpDataRecipe.EnergyValue = GetEnergyValueRecipe(TmpDataRecipe.Ingredients_)
                End If

            Else
                'prázdná surovina

            End If

            If TmpDataRecipe.IsOnlineRecipe = False Then TmpDataRecipe.SearchText = Trim(mX)
            FTInfoBar.Text = Lng("EDR00049") & " '" & TmpDataRecipe.Name & "'..."
            FTInfoBar.Refresh()

            ' Only new or imported recipes are checked; when eExistRecipe reports a match on name
            ' and procedure, the save stops, the status bar is hidden and the form stays open.
            If TmpDataRecipe.Id = "" Then
                'kontroluji existenci položky v případě nového receptu - prevence
                If eExistRecipe(TmpDataRecipe.Name, TmpDataRecipe.Procedure_Temp, True, "") Then
                    FTInfoBar.Visible = False
                    Exit Sub
                End If
            End If

            'nulování stavu odeslání
            If IsChangeItems Then TmpDataRecipe.IsSending = False

            ' On "ERR" the form stays open and TmpDataRecipe keeps the collected values, so the
            ' user can press OK again.
            If SaveRecipe() = "ERR" Then
                FTInfoBar.Text = Lng("EDR00050")
                FTInfoBar.Refresh()
            Else
                ' Only after a successful save is the main form's import list cleared, so a failed
                ' import save can be retried.
                If FID.Text = "_IMPORT_" Then FMain.ClearRecipeImportFMain()
                CashRecipeDataTable = Nothing
                FTInfoBar.Text = Lng("EDR00051") 'info dokončeno
                FTInfoBar.Refresh()
                mNoQuest = True

                ' PreviewHtmlID is cleared before mShowRecipeDetail so the detail view is rebuilt
                ' from the saved data.
                PreviewHtmlID = "" 'reset HTML hodnot pro uložení vzhledu zobrazení detailu receptu - slouží k obnovení detailu receptu
                'HTML reload
                mShowRecipeDetail()

                With FOkDialog
                    .FText.Text = Lng("GLO00029")
                    .Show()
                End With
                ' Close runs after mNoQuest is set, with the confirmation dialog already shown.
                Close()
            End If
        End If

        FTInfoBar.Visible = False
    End Sub


    ''' <summary>
    ''' Checks name and category, then the web address for online recipes, then body count and unit
    ''' when the no-conversion box is checked, then every ingredient quantity. It stops at the first
    ''' failure and returns False. A quantity may be blank or numeric, so "2" passes while "1/2"
    ''' fails IsNumeric; decimal separators follow the current culture.
    ''' </summary>
    Public Function Validace() As Boolean
        Validace = True
        With FGridIngredients
            If Not mItemValidate(FTName, "") Then
                Validace = False
                Exit Function
            End If
            If Not mItemValidate(FTCategory, "") Then
                Validace = False
                Exit Function
            End If

            If FTIsOnline.CheckState = CheckState.Checked Then 'online receipt
                If Not mItemValidate(FTWWW1, "") Then
                    Validace = False
                    Exit Function
                End If
            End If

            If FTNotConversion.CheckState = CheckState.Checked Then
                If Not mItemValidate(FTBodyCount, "") Then
                    Validace = False
                    Exit Function
                End If
                If Not mItemValidate(FTUnit, "") Then
                    Validace = False
                    Exit Function
                End If
            End If

            For mI As Integer = 0 To .Rows.Count - 1
                If Trim(CStr(.Item(3, mI).Value)) <> "" And Not IsNumeric(.Item(3, mI).Value) Then
                    ' FSelectCellGrid returns "-1" or "row,column"; the first part is the row and
                    ' the second the column, hence Item(mY, mX). The old selection is cleared
                    ' before the offending quantity cell is selected.
                    Dim mStrCell As String = FSelectCellGrid(FGridIngredients)
                    Dim mAr As String()
                    Dim mX, mY As Integer

                    If mStrCell <> "-1" Then
                        mAr = Split(mStrCell, ",")
                        mX = CInt(mAr(0))
                        mY = CInt(mAr(1))

                        .Item(mY, mX).Selected = False
                    End If

                    .Item(3, mI).Selected = True
                    ' After selecting the bad quantity cell, BeginEdit opens the current cell for
                    ' editing before the error message is shown.
                    .BeginEdit(True)
                    MsgBox(Lng("ERR00010") & " '" & .Columns(3).HeaderText & "'!" & vbNewLine & Lng("ERR00014") & ".", _
                           MsgBoxStyle.Critical, Lng("ERR00011"))

                    Validace = False
                    Exit Function
                End If
            Next
        End With
    End Function
#End Region


#Region "interface"

    ''' <summary>
    ''' Marks the form as changed, like the other edit handlers, so IsEditFields reports it and the
    ''' save resets IsSending.
    ''' </summary>
    Private Sub FTVerifing_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FTVerifing.CheckedChanged
        ZmenaVyzkouseno()
        IsChangeItems = True
    End Sub

#Region "Obrázek autor"
    ''' <summary>
    ''' Lets the user pick an image file, shows it and stores its path. The new image is assigned
    ''' before the old one is disposed, so the PictureBox never holds a disposed image.
    ''' Image.FromFile keeps the file locked until that image is disposed.
    ''' </summary>
    Private Sub FBAuthorPicture_Click(sender As System.Object, e As System.EventArgs) Handles FBAuthorPicture.Click
        'Open picture
        With OpenFileDialog1
            .CheckFileExists = True
            .ShowReadOnly = False
            .Filter = _
                "All Image Formats (*.bmp;*.jpg;*.jpeg;*.gif;*.tif)|*.bmp;*.jpg;*.jpeg;*.gif;*.tif" & _
                "|Bitmaps (*.bmp)|*.bmp" & _
                "|GIFs (*.gif)|*.gif" & _
                "|JPEGs (*.jpg)|*.jpg;*.jpeg" & _
                "|TIFs (*.tif)|*.tif"
            .FilterIndex = 1
            ' The dialog opens on the path already stored, so re-picking starts from the current
            ' file.
            .FileName = FTAuthorPictureInfo.Text
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If .FileName <> "" Then
                    FTAuthorPictureInfo.Text = .FileName

                    Dim mOldImage As Image = FPictureAuthor.Image
                    FPictureAuthor.Image = Image.FromFile(FTAuthorPictureInfo.Text)
                    If mOldImage IsNot Nothing Then mOldImage.Dispose()
                    ' eResizeViewPicture returns the control, which is assigned back to
                    ' FPictureAuthor with limits of 200 and 300.
                    FPictureAuthor = eResizeViewPicture(FPictureAuthor, 200, 300)
                    IsChangeItems = True
                End If
            End If
        End With

    End Sub


    Private Sub FBStorno_Click(sender As System.Object, e As System.EventArgs) Handles FBStorno.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After confirmation, removes the author picture, disposes the image and clears the stored
    ''' path.
    ''' </summary>
    Private Sub FBAuthorPictureDelete_Click(sender As System.Object, e As System.EventArgs) Handles FBAuthorPictureDelete.Click
        If MsgBox(Lng("GLO00008") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
            Dim mOldImage As Image = FPictureAuthor.Image
            FPictureAuthor.Image = Nothing
            If mOldImage IsNot Nothing Then mOldImage.Dispose()
            FTAuthorPictureInfo.Text = ""
            IsChangeItems = True
        End If
    End Sub

    Private Sub FBPictureDelete_Click(sender As System.Object, e As System.EventArgs) Handles FBPictureDelete.Click

        ' After confirmation, clears the recipe picture and its stored path and marks the form as
        ' changed.
        If MsgBox(Lng("GLO00008") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
            FPicture.Image = Nothing
            FTPictureInfo.Text = ""
            IsChangeItems = True
        End If
    End Sub

    Private Sub FTNovaJednotka_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Mirrors the recipe name into the FLName label on every keystroke.
    ''' </summary>
    Private Sub FTName_TextChanged(sender As System.Object, e As System.EventArgs) Handles FTName.TextChanged
        FLName.Text = FTName.Text

        IsChangeItems = True
    End Sub

    Private Sub Combobox_IngredientUnits_LostFocus(sender As System.Object, e As System.EventArgs)
        Ingredient_Unit.Visible = False
    End Sub

#End Region

    Private Sub FocusButton_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FocusButton.GotFocus
    End Sub

    ''' <summary>
    ''' Passes the video address to ShowVideo for the embedded browser.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ShowVideo(WebBrowser_Video, FTVideo.Text)
    End Sub

    ''' <summary>
    ''' Returns IsChangeItems, which the edit handlers in this class set to True.
    ''' </summary>
    Public Function IsEditFields() As Boolean
        IsEditFields = IsChangeItems
    End Function

#End Region

#Region "Tabulka"

    ''' <summary>
    ''' A click in column 9 on a non-title row fills FLinkNutrition with the row's quantity, unit
    ''' and text and shows it modally. Afterwards only empty cells among columns 3 to 5 take the
    ''' dialog's values; e.g. quantity "200" and an empty unit with "g" in the dialog updates only
    ''' the unit.
    ''' </summary>
    Private Sub FGridIngredients_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridIngredients.CellContentClick


        Try
            If e.ColumnIndex = 9 And e.RowIndex > -1 Then
                If FGridIngredients.Item(1, e.RowIndex).Value = False Then
                    ' Uses the form's default instance, so the dialog's text boxes keep their
                    ' contents between clicks.
                    Dim mLinkform As FLinkNutrition = FLinkNutrition
                    mLinkform.TextBox1.Text = CStr(FGridIngredients.Item(3, e.RowIndex).Value)
                    mLinkform.TextBox2.Text = CStr(FGridIngredients.Item(4, e.RowIndex).Value)
                    mLinkform.TextBox3.Text = CStr(FGridIngredients.Item(5, e.RowIndex).Value)
                    mLinkform.RecalculateNutrition()

                    mLinkform.ShowDialog()
                    If FGridIngredients.Item(3, e.RowIndex).Value = "" Or FGridIngredients.Item(4, e.RowIndex).Value = "" Or FGridIngredients.Item(5, e.RowIndex).Value = "" Then
                        'vybírám zda nepozměnil uživatel obsah
                        If FGridIngredients.Item(3, e.RowIndex).Value = "" Then FGridIngredients.Item(3, e.RowIndex).Value = mLinkform.TextBox1.Text
                        If FGridIngredients.Item(4, e.RowIndex).Value = "" Then FGridIngredients.Item(4, e.RowIndex).Value = mLinkform.TextBox2.Text
                        If FGridIngredients.Item(5, e.RowIndex).Value = "" Then FGridIngredients.Item(5, e.RowIndex).Value = mLinkform.TextBox3.Text
                    End If

                    mLinkform = Nothing
                    FGActualizeNutritionPicture(e.RowIndex)
                End If
            End If

            ' Runs on every content click; mGridRowIndex is read only after mIndexCellGrid returns
            ' True.
            If mIndexCellGrid(FGridIngredients) Then FGActualizeNutritionPicture(mGridRowIndex)
        Catch ex As System.Exception
            ' Errors are only written to the log; the user sees nothing and the grid keeps any
            ' partial changes.
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Turns the current grid row into a title row.
        EditModeIngredient(True)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Turns the current grid row back into a normal ingredient row.
        EditModeIngredient(False)
    End Sub


    ''' <summary>
    ''' Delete removes the current row after confirmation, Ctrl+Insert appends a row and Insert adds
    ''' one above the current row. Alt+Up and Alt+Down move the row. Ctrl+Insert must be tested
    ''' before plain Insert, because the plain Insert test also matches when Ctrl is held.
    ''' </summary>
    Private Sub FGridIngredients_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FGridIngredients.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If mIndexCellGrid(FGridIngredients) Then
                    If MsgBox(Lng("EDR00082") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
                        FGridIngredients.Rows.RemoveAt(mGridRowIndex)
                    End If
                End If

                ' Keeps at least one row, with the placeholder image in columns 2 and 7, so later
                ' code can always address row 0.
                If FGridIngredients.RowCount = 0 Then
                    FGridIngredients.Rows.Add(1)
                    FGridIngredients.Item(2, 0).Value = My.Resources.null
                    FGridIngredients.Item(7, 0).Value = My.Resources.null
                End If

                F_RefreshData(False)
            ElseIf e.KeyCode = Keys.Insert And e.Control Then
                FGridIngredients.Rows.Add(1)
                FGridIngredients.CurrentCell = FGridIngredients.Item(3, FGridIngredients.RowCount - 1)
                F_RefreshData(False)
            ElseIf e.KeyCode = Keys.Insert Then
                If mIndexCellGrid(FGridIngredients) Then
                    FGridIngredients.Rows.Insert(mGridRowIndex)  'vložím prázdnou hodnotu
                    ' The new row takes index mGridRowIndex and pushes the current row down; the
                    ' current cell moves to its quantity column only when the index is above 0.
                    If mGridRowIndex > 0 Then FGridIngredients.CurrentCell = FGridIngredients.Item(3, mGridRowIndex)
                    F_RefreshData(False)
                End If
            ElseIf e.KeyCode = Keys.Up And e.Alt Then
                mUpRow(True)
            ElseIf e.KeyCode = Keys.Down And e.Alt Then
                mDownRow(True)
            End If
        Catch ex As System.Exception
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub FGridIngredients_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FGridIngredients.SelectionChanged
        ' Every selection change refreshes the editor panel from the grid.
        F_RefreshData(False)
    End Sub

#End Region

#Region "přepínání zobrazení ingrediencí mezi titulkem a normální položkou"

    ''' <summary>
    ''' Swaps the editor layout: title mode shows table row 2 and hides row 1 and the four field
    ''' labels, normal mode does the reverse. When mNoAutoChange is True only the layout changes.
    ''' Otherwise the current grid row is rewritten. Switching to title clears quantity, unit and
    ''' note, so "200 | g | flour | sifted" becomes a row holding only the title text and the title
    ''' icon. Switching back first calls F_WriteDataToGrid(1), then copies unit, text and note from
    ''' the editor boxes.
    ''' </summary>
    Public Sub EditModeIngredient(ByVal mIsTitle As Boolean)
        If mIsTitle Then
            TableLayoutPanel6.RowStyles(2).Height = 27

            TableLayoutPanel6.RowStyles(1).Height = 0

            Label23.Visible = False
            Label24.Visible = False
            Label25.Visible = False
            Label26.Visible = False

            If Not mNoAutoChange Then
                If mIndexCellGrid(FGridIngredients) Then
                    With FGridIngredients
                        .Item(1, mGridRowIndex).Value = True
                        .Item(3, mGridRowIndex).Value = ""
                        .Item(4, mGridRowIndex).Value = ""
                        .Item(5, mGridRowIndex).Value = Ingredient_TitleText.Text
                        .Item(6, mGridRowIndex).Value = ""
                        .Item(2, mGridRowIndex).Value = My.Resources.title
                    End With

                    F_ShowIcons(-1)
                End If
            End If
        Else
            TableLayoutPanel6.RowStyles(2).Height = 0
            TableLayoutPanel6.RowStyles(1).Height = 27
            Label23.Visible = True
            Label24.Visible = True
            Label25.Visible = True
            Label26.Visible = True

            If Not mNoAutoChange Then
                If mIndexCellGrid(FGridIngredients) Then
                    F_WriteDataToGrid(1)

                    With FGridIngredients
                        .Item(1, mGridRowIndex).Value = False
                        .Item(4, mGridRowIndex).Value = Ingredient_Unit.Text
                        .Item(5, mGridRowIndex).Value = Ingredient_Ingredient.Text
                        .Item(6, mGridRowIndex).Value = Ingredient_Note.Text
                        F_ShowIcons(-1)
                    End With
                End If
            End If
        End If
    End Sub

#End Region

End Class
