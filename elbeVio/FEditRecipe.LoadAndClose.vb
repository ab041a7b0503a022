' Loads a recipe into an editing form and asks before closing it with unsaved edits. On load the
' form may first localise itself, set tooltips and fill its lookup combos. It then fills every
' field in one of three ways, chosen by FID: from the stored recipe through GetFieldValueRecipe,
' from application defaults for a new recipe, or from those defaults overlaid with the values held
' in CashRecipeImportHtml. Load clears IsChangeItems only after all fields are filled, and
' FormClosing asks only when IsEditFields reports edits and mNoQuest is False. Two toolbar
' handlers add an ingredient row or blank or remove the selected one.
Partial Public Class FEditRecipe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Answering No cancels the close and Yes lets it go ahead; without edits, or with mNoQuest
    ''' set, the form closes without asking. Because And does not short-circuit, IsEditFields is
    ''' evaluated even when mNoQuest is True.
    ''' </summary>
    Private Sub FEditRecipe_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsEditFields() And mNoQuest = False Then
            If MsgBox(elbeVio.Lng("EDR00055") & "?" & vbNewLine & elbeVio.Lng("EDR00056") & ".", MsgBoxStyle.YesNo + MsgBoxStyle.Question, elbeVio.Lng("GLO00007")) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub FEditRecipe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FTabs.SelectedIndex = 0
        mNoQuest = False
        ' The video browser starts on a blank page, and a recipe's video is navigated to only
        ' later and only when the application is online.
        WebBrowser_Video.Navigate("about:blank")

        ' Localisation, tooltips and combo filling run only while the caption equals "_Recept";
        ' with any other caption all of this is skipped and the combos keep whatever items they
        ' already hold.
        If Me.Text = "_Recept" Then
            elbeVio.LokalForm(Me)
            ToolStrip1.Visible = True
            ToolStrip2.Visible = True

            ToolTip.SetToolTip(FBPictureDelete, elbeVio.Lng("GLO00009"))
            ToolTip.SetToolTip(FBPicture, elbeVio.Lng("GLO00010"))
            ToolTip.SetToolTip(FBAuthorPictureDelete, elbeVio.Lng("GLO00009"))
            ToolTip.SetToolTip(FBAuthorPicture, elbeVio.Lng("GLO00010"))
            ToolTipInfo.SetToolTip(FIOnline, elbeVio.Lng("EDR00057") & vbNewLine & elbeVio.Lng("EDR00058"))
            ToolTipInfo.SetToolTip(FIKlicovaSlova, elbeVio.Lng("EDR00059"))
            ToolTipInfo.SetToolTip(FIPrepocitavat, elbeVio.Lng("EDR00060"))

            ''Kategorie
            NacteniSubKategorie(FTSubCategory)

            ''Jednotky surovin
            NacteniJednotekSurovin(Ingredient_Unit)

            ''Suroviny
            NacteniSurovinItems(Ingredient_Ingredient)

            ''Země receptu
            NacteniZemi(FTCountry, True)

            '' Uzivatelske polozky
            If Main.App.UserFieldDefVisible1 = True Then NacteniDefPolozek(FTUserItem1, 1)
            ' The three user-defined fields share one pattern: their items are loaded only when
            ' the field is visible, while label and box visibility and the label text (name plus a
            ' colon) are always set.
            FLUserItem1.Visible = Main.App.UserFieldDefVisible1
            FTUserItem1.Visible = Main.App.UserFieldDefVisible1
            FLUserItem1.Text = Main.App.UserFieldDefName1 & ":"

            If Main.App.UserFieldDefVisible2 = True Then NacteniDefPolozek(FTUserItem2, 2)
            FLUserItem2.Visible = Main.App.UserFieldDefVisible2
            FTUserItem2.Visible = Main.App.UserFieldDefVisible2
            FLUserItem2.Text = Main.App.UserFieldDefName2 & ":"

            If Main.App.UserFieldDefVisible3 = True Then NacteniDefPolozek(FTUserItem3, 3)
            FLUserItem3.Visible = Main.App.UserFieldDefVisible3
            FTUserItem3.Visible = Main.App.UserFieldDefVisible3
            FLUserItem3.Text = Main.App.UserFieldDefName3 & ":"

            ToolTip.SetToolTip(FTIsErrorRecipe, elbeVio.Lng("EDR00024"))

            'load
            NacteniJednotek(FTUnit)
            NacteniJazyku(FTLanguage, False, True)
        End If

        ' The tag combo is filled on every load, outside the caption check.
        xGlobal.NactiTagy(FTag)

        ' FID picks the mode: any value other than empty or "_IMPORT_" reads an existing recipe;
        ' an empty value gives a new recipe from defaults, and "_IMPORT_" takes the same reset
        ' path and then overlays the imported values.
        If FID.Text <> "" And FID.Text <> "_IMPORT_" Then ''astahuji, jsou nactene
            FTName.Text = GetFieldValueRecipe("RNAME", False)
            FTNote.Text = GetFieldValueRecipe("RNOTE", False)
            ' Search text is shown only for online recipes, where RISONLINERECIPE is exactly "1";
            ' otherwise the box is blanked.
            If GetFieldValueRecipe("RISONLINERECIPE", False) = "1" Then
                FTSearchText.Text = GetFieldValueRecipe("RSEARCHTEXT", False)
            Else
                FTSearchText.Text = ""
            End If

            FTDate.Text = eIntegerToDate(GetFieldValueRecipe("RDATE", False))
            FTBodyCount.Value = GetFieldValueRecipe("RBODYCOUNT", False)

            FTUnit.Text = GetFieldValueRecipe("RUNIT", False)
            ' An empty or whitespace-only stored unit falls back to the lower-cased localised text
            ' for MAI00155.
            If Trim(FTUnit.Text) = "" Then FTUnit.Text = LCase(Lng("MAI00155"))

            FTLanguage.Text = GetFieldValueRecipe("RLANGUAGE", False)

            ' Rating and difficulty share SetDisplayRatingOn; the last argument is False for
            ' rating and True for difficulty, in this branch and in the other two.
            SetDisplayRatingOn(CInt(GetFieldValueRecipe("RRATING", False)), 0, False)
            SetDisplayRatingOn(CInt(GetFieldValueRecipe("RDIFFICULTY", False)), 0, True)

            xGlobal.GF_LoadTime(FTTime_hour, FTTime_min, GetFieldValueRecipe("RTIME", False))

            FTCountry.Text = eIDToCountry(mCInt(GetFieldValueRecipe("RCOUNTRY_ID", False)), True)
            ' When the stored country ID maps to no name, the selection is cleared so the combo
            ' shows no country at all.
            If FTCountry.Text = "" Then FTCountry.SelectedIndex = -1

            FTCategory.Text = xFunction.GetCategories(False, False, ",", False)

            ' The stored subcategory ID is used directly as a list index: a stored 3 with five
            ' items selects index 3, a stored 7 with five items falls back to index 0, and with no
            ' items nothing is selected.
            If FTSubCategory.Items.Count > mCInt(GetFieldValueRecipe("RSUBCATEGORY_ID", False)) Then
                FTSubCategory.SelectedIndex = mCInt(GetFieldValueRecipe("RSUBCATEGORY_ID", False))
            Else
                If FTSubCategory.Items.Count > 0 Then FTSubCategory.SelectedIndex = 0
            End If

            FCheckUncheck(FTIsOnline, mCBool(GetFieldValueRecipe("RISONLINERECIPE", False)))
            FCheckUncheck(FTVerifing, mCBool(GetFieldValueRecipe("RVERIFING", False)))
            ' This checkbox shows the inverse of the stored flag: RNOCONVERSION true leaves it
            ' unchecked, false checks it.
            FCheckUncheck(FTNotConversion, Not (mCBool(GetFieldValueRecipe("RNOCONVERSION", False))))

            FCheckUncheck(FTFavourite, mCBool(GetFieldValueRecipe("RFAVOURITE", False)))
            FCheckUncheck(FTIsErrorRecipe, mCBool(GetFieldValueRecipe("RISERRORRECIPE", False)))
            FCheckUncheck(FTIsBio, mCBool(GetFieldValueRecipe("RISBIO", False)))

            FTWww.Text = GetFieldValueRecipe("RWWW", False)
            ' FTWWW1 mirrors FTWww, so both boxes show the same address.
            FTWWW1.Text = FTWww.Text
            FTAuthor.Text = GetFieldValueRecipe("RAUTHOR", False)
            FTPictureInfo.Text = GetFieldValueRecipe("RPICTURE", False)

            mfLoadPicture(WFPicture, Main.App.PicturesPath & "\Main\" & FTPictureInfo.Text)
            mfLoadPicture(WFPicture, Main.App.PicturesPath & "\Main\" & FTPictureInfo.Text)

            FTVideo.Text = GetFieldValueRecipe("RVIDEO", False)
            If Main.App.OnlineRunning = True Then Main.ShowVideo(WebBrowser_Video, FTVideo.Text)

            FTAuthorPictureInfo.Text = GetFieldValueRecipe("RPICTUREAUTHOR", False)
            ' The path is built with backslashes and then converted to the platform separator; the
            ' resized picture box returned by eResizeViewPicture replaces the field.
            FPictureAuthor.Image = Image.FromFile(Replace(mValidPicture(Main.App.PicturesPath & "\Author\" & FTAuthorPictureInfo.Text), "\", IO.Path.DirectorySeparatorChar))
            FPictureAuthor = eResizeViewPicture(FPictureAuthor, FTAuthorPictureInfo.Text, 200)

            LoadProcedures()

            ' The last argument is False here and True in the import branch, which loads the
            ' ingredients taken from the import.
            LoadIngredientsCombo(FGridIngredients, FImagesGrid, False)

            FTEnergyValue.Value = GetFieldValueRecipe("RENERGYVALUE", False)
            FTCarbohydrate.Value = GetFieldValueRecipe("RCARBOHYDRATE", False)
            FTFats.Value = GetFieldValueRecipe("RFATS", False)
            FTProtein.Value = GetFieldValueRecipe("RPROTEIN", False)

            xGlobal.LoadTags(FTagsList, FID.Text, False)

            If Main.App.UserFieldDefVisible1 = True Then FTUserItem1.Text = mConvertUserFieldToStr(mCInt(GetFieldValueRecipe("RUSERITEM1_ID", False)), 1)
            If Main.App.UserFieldDefVisible2 = True Then FTUserItem2.Text = mConvertUserFieldToStr(mCInt(GetFieldValueRecipe("RUSERITEM2_ID", False)), 2)
            If Main.App.UserFieldDefVisible3 = True Then FTUserItem3.Text = mConvertUserFieldToStr(mCInt(GetFieldValueRecipe("RUSERITEM3_ID", False)), 3)

            ' These run after the checkboxes are set so that the dependent parts of the form
            ' reflect the loaded values.
            ZmenaPrepocitavani()
            ZmenaOnline()
            ZmenaVyzkouseno()

        Else '  - pokud je novy
            ' A new recipe takes unit, language, country, author and author picture from the
            ' Main.App defaults and clears everything else.
            FTName.Text = ""
            FTNote.Text = ""
            FLName.Text = ""
            FTDate.Value = Now()
            FTBodyCount.Value = 0
            FTUnit.Text = Main.App.DefaultUnit
            FTLanguage.Text = Main.App.DefaultLanguage
            SetDisplayRatingOn(0, 0, False)
            SetDisplayRatingOn(0, 0, True)
            FTTime_hour.Value = 0
            FTTime_min.Value = 0
            FTCountry.Text = eIDToCountry(Main.App.DefaultCountry, True)
            FTCategory.Text = ""
            FCheckUncheck(FTIsOnline, 0)
            FCheckUncheck(FTIsBio, 0)
            FCheckUncheck(FTVerifing, 0)
            FCheckUncheck(FTNotConversion, 0)
            FCheckUncheck(FTFavourite, 0)
            FCheckUncheck(FTIsErrorRecipe, 0)
            FTWww.Text = ""
            FTWWW1.Text = ""
            FTAuthor.Text = Main.App.DefaultAuthorName
            FPicture.Image = Nothing
            FTVideo.Text = ""
            FTPictureInfo.Text = ""
            FTextProcedures.Text = ""
            FTEnergyValue.Value = 0
            FTProtein.Value = 0
            FTCarbohydrate.Value = 0
            FTFats.Value = 0
            FTSearchText.Text = ""
            FTSubCategory.SelectedIndex = -1
            FTUserItem1.Text = ""
            FTUserItem2.Text = ""
            FTUserItem3.Text = ""
            FTagsList.Items.Clear()

            FTag.Text = ""

            ' The default author picture is loaded only when its name is not empty; the name is
            ' stored in FTAuthorPictureInfo either way.
            If Main.App.DefaultAuthorPicture <> "" Then
                FPictureAuthor.Image = Image.FromFile(Replace(mValidPicture(Main.App.PicturesPath & "\Author\" & Main.App.DefaultAuthorPicture), "\", IO.Path.DirectorySeparatorChar))
            Else
                FPictureAuthor.Image = Nothing
            End If
            FTAuthorPictureInfo.Text = Main.App.DefaultAuthorPicture

            FGridIngredients.Rows.Clear()
            ' One blank ingredient row is added only if clearing left the grid with no rows.
            If FGridIngredients.RowCount = 0 Then FGridIngredients.Rows.Add(1)

            FGridProcedures.Rows.Clear()
            FGridProcedures.Rows.Add()
            ' The procedures grid always starts with one blank, selected row.
            FGridProcedures.Rows(0).Selected = True

            ZmenaPrepocitavani()
            ZmenaOnline()
            ZmenaVyzkouseno()

            ' The import overlay runs after the reset, so any field it does not set keeps its
            ' default or blank value.
            If FID.Text = "_IMPORT_" Then
                FTName.Text = CashRecipeImportHtml.Name
                LoadProceduresFromStr(CashRecipeImportHtml.Procedure_Temp)
                LoadIngredientsCombo(FGridIngredients, FImagesGrid, True)

                FTAuthor.Text = CashRecipeImportHtml.Author
                FTBodyCount.Value = CashRecipeImportHtml.BodyCount
                ' A positive imported body count checks the conversion box; with zero it stays
                ' unchecked from the reset above.
                If CashRecipeImportHtml.BodyCount > 0 Then FTNotConversion.CheckState = CheckState.Checked
                xGlobal.GF_LoadTime(FTTime_hour, FTTime_min, CashRecipeImportHtml.Time)
                FTNote.Text = CashRecipeImportHtml.Note
                FTCategory.Text = CashRecipeImportHtml.Category

                Dim strArr() As String
                ' Tags arrive comma-separated and each is trimmed, with empty entries skipped:
                ' "soup, , quick" adds "soup" and "quick". Duplicates are added as they come.
                strArr = Split(CashRecipeImportHtml.Tags, ",")
                Dim count As Integer
                For count = 0 To UBound(strArr)
                    If Trim(strArr(count)) <> "" Then FTagsList.Items.Add(Trim(strArr(count)))
                Next count

                ' Only a picture reference of Nothing clears the picture; any other value is
                ' loaded, resized and stored as the picture info.
                If CashRecipeImportHtml.Picture IsNot Nothing Then
                    FPicture.Image = Image.FromFile(Replace(mValidPicture(CashRecipeImportHtml.Picture), "\", IO.Path.DirectorySeparatorChar))
                    FPicture = eResizeViewPicture(FPicture, CashRecipeImportHtml.Picture, 300)
                Else
                    FPicture.Image = Nothing
                End If
                FTPictureInfo.Text = CashRecipeImportHtml.Picture
                FTVideo.Text = CashRecipeImportHtml.Video
                FTWww.Text = CashRecipeImportHtml.WWW
                FTWWW1.Text = CashRecipeImportHtml.WWW

                SetDisplayRatingOn(CashRecipeImportHtml.Rating, 0, False)
                SetDisplayRatingOn(CashRecipeImportHtml.Difficulty, 0, True)

                ''Country
                FTag.Text = ""
                ' An empty imported country keeps the default country set by the reset; a country
                ' that maps to no name clears the selection.
                If CashRecipeImportHtml.Country <> "" Then
                    FTCountry.Text = eIDToCountry(CashRecipeImportHtml.Country, True)
                    If FTCountry.Text = "" Then FTCountry.SelectedIndex = -1
                End If


                FCheckUncheck(FTIsBio, CashRecipeImportHtml.IsBIO)

                ' Imported subcategories follow the same index rule as stored ones, and an empty
                ' value keeps the cleared selection.
                If CashRecipeImportHtml.SubCategory <> "" Then
                    If FTSubCategory.Items.Count > mCInt(CashRecipeImportHtml.SubCategory) Then
                        FTSubCategory.SelectedIndex = mCInt(CashRecipeImportHtml.SubCategory)
                    Else
                        If FTSubCategory.Items.Count > 0 Then FTSubCategory.SelectedIndex = 0
                    End If
                End If

                If CashRecipeImportHtml.Language <> "" Then FTLanguage.Text = CashRecipeImportHtml.Language

                ' An imported user item is applied only when it is not empty and its field is
                ' visible; otherwise the field stays blank.
                If CashRecipeImportHtml.UserItem1 <> "" And Main.App.UserFieldDefVisible1 = True Then FTUserItem1.Text = CashRecipeImportHtml.UserItem1
                If CashRecipeImportHtml.UserItem2 <> "" And Main.App.UserFieldDefVisible2 = True Then FTUserItem2.Text = CashRecipeImportHtml.UserItem2
                If CashRecipeImportHtml.UserItem3 <> "" And Main.App.UserFieldDefVisible3 = True Then FTUserItem3.Text = CashRecipeImportHtml.UserItem3

            End If

        End If
        ' Both cell selections below need row 0, and this guarantees it exists whichever branch
        ' ran.
        If FGridIngredients.RowCount = 0 Then FGridIngredients.Rows.Add()
        FGridIngredients.Item(3, 0).Selected = True
        FGridIngredients.Item(2, 0).Selected = True
        ' Filling the fields can set IsChangeItems, for example through the error-recipe checkbox
        ' handler, so it is cleared once loading is complete.
        IsChangeItems = False

        ZmenaVyzkouseno()

        ' The category text is shown again in TextBox1 after all branches have set FTCategory.
        GlobalProcedurs.ShowSelectCategories(FTCategory.Text, TextBox1, False)

        FTabs.SelectedIndex = 0
        ' Loading always ends on the first tab with focus in the name box.
        FTName.Select()

        'GA
        GlobalProcedurs.SendGAnalytics("FEditRecipe", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' Both flags are set before InitializeComponent, so they already hold defined values if a
    ''' handler runs during designer initialisation.
    ''' </summary>
    Public Sub New()
        mNoAutoChange = False
        IsChangeItems = False
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub ToolTipText_Draw(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip.Draw

    End Sub

    Private Sub ToolTipText_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip.Popup

    End Sub

    Private Sub ErrorProvider_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorProvider.Disposed

    End Sub

    Private Sub FEditRecipe_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

    End Sub

    Private Sub FTIsErrorRecipe_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FTIsErrorRecipe.CheckedChanged
        If FTIsErrorRecipe.CheckState = CheckState.Checked Then
        Else
        End If
        ' Any state change of this checkbox marks the form as changed; changes made while Load
        ' fills the form are undone by its final reset.
        IsChangeItems = True
    End Sub

    Private Sub ToolButtonIngredients_Click(sender As System.Object, e As System.EventArgs) Handles ToolButtonIngredients.Click
        ' The new blank row is appended at the end of the ingredients grid.
        FGridIngredients.Rows.Add()
    End Sub

    ''' <summary>
    ''' Removes the selected ingredient row, but blanks the last row in place instead of removing
    ''' it. With three rows, selecting index 2 blanks that row, selecting index 0 removes it, and a
    ''' return of -1 from FSelectRowGrid removes nothing.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        Dim IRow As Integer
        IRow = FSelectRowGrid(FGridIngredients)

        If IRow = FGridIngredients.Rows.Count - 1 Then
            FGridIngredients(0, IRow).Value = ""
            FGridIngredients(1, IRow).Value = False
            FGridIngredients(3, IRow).Value = ""
            FGridIngredients(4, IRow).Value = ""
            FGridIngredients(5, IRow).Value = ""
            FGridIngredients(6, IRow).Value = ""
            FGridIngredients(8, IRow).Value = ""
            ' The icon columns 2, 7 and 9 are recomputed from the blanked values, and the editor
            ' below the grid shows the blank row.
            F_ShowIcons(IRow)
            F_RefreshData(False)

        Else
            If IRow > -1 Then FGridIngredients.Rows.RemoveAt(IRow)
        End If



    End Sub

End Class
