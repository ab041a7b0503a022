' Builds HTML previews and file exports of recipes by filling template files with recipe data.
' RecipePreviewHtm and OtherPreviewHtm load a template once into the shared TemplatePreviewHtml
' slot for the requested type. They then pass it to a filling routine and store the result in
' PreviewHtml or OtherTemplatePreviewHtml, where other code can pick it up. nkExportContent reads
' an export template and its optional .cfg settings, then fills the template for every recipe the
' query selects, optionally grouped per category. It writes the results as one file per recipe or
' as batches of up to 50 recipes, with an optional XML sitemap per pass.
Imports System.Text

Partial Module GlobalProcedurs


    '--- Nove: Priprava HTML na nahled
    Public Sub RecipePreviewHtm(IDRecipe As String, Optional mType As Integer = 1)
        Dim mhtmtext As String = ""
        ' Cleared first so that any early Exit Sub below leaves an empty preview for this type
        ' rather than the previous one.
        PreviewHtml(mType) = ""

        ' TemplatePreviewHtml acts as a per-type cache: the file is read only while the slot is
        ' empty, and nothing in this method clears it, so later calls reuse the text already
        ' loaded.
        If TemplatePreviewHtml(mType) = "" Then
            ' Each type maps to one template file under the current language and template folder.
            ' A missing file for types 1, 7, 8 and 9 exits silently, while types 2 to 6 also show
            ' a localized error box. A type outside 1 to 9 matches no case and goes on with empty
            ' text.
            Select Case mType
                Case 1
                    '--- Nahled
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\Preview.htm") Then
                        ' Templates are read with EncodeWin, the same encoding the export writes
                        ' with, and stored in the cache before use.
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\Preview.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        Exit Sub
                    End If
                Case 2
                    '--- Nahled seznam
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\Master.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\Master.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        MsgBox(Lng("ERR00029") & " '" & Lng("SET00025") & "'." & vbNewLine & Lng("ERR00030") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                        Exit Sub
                    End If
                Case 3
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintShoppingList.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintShoppingList.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        MsgBox(Lng("ERR00029") & " '" & Lng("SET00027") & "'." & vbNewLine & Lng("ERR00030") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                        Exit Sub
                    End If
                Case 4
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintRecipe.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintRecipe.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        MsgBox(Lng("ERR00029") & " '" & Lng("SET00026") & "'." & vbNewLine & Lng("ERR00030") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                        Exit Sub
                    End If
                Case 5
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintCallendarWeek.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintCallendarWeek.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        MsgBox(Lng("ERR00029") & " '" & Lng("SET00050") & "'." & vbNewLine & Lng("ERR00030") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                        Exit Sub
                    End If


                Case 6
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintCallendarDay.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintCallendarDay.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        MsgBox(Lng("ERR00029") & " '" & Lng("SET00040") & "'." & vbNewLine & Lng("ERR00030") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                        Exit Sub
                    End If
                Case 7
                    '--- Nahled
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PreviewMenu.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PreviewMenu.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        Exit Sub
                    End If
                Case 8
                    '--- Nahled seznam
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\MasterMenu.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\MasterMenu.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        Exit Sub
                    End If
                Case 9
                    If System.IO.File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintMenu.htm") Then
                        mhtmtext = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\PrintMenu.htm", EncodeWin)
                        TemplatePreviewHtml(mType) = mhtmtext
                    Else
                        Exit Sub
                    End If
            End Select
        Else
            mhtmtext = TemplatePreviewHtml(mType)
        End If

        ' Routes by type: 7 to 9 use the menu filler, 3, 5 and 6 use the calendar/shopping filler,
        ' which is not given IDRecipe, and every other type, including 1, 2 and 4, uses the recipe
        ' filler.
        If mType = 7 Or mType = 8 Or mType = 9 Then
            PreviewHtml(mType) = eRunTemplateMenu(mhtmtext, IDRecipe, True, True)
        ElseIf mType = 5 Or mType = 6 Or mType = 3 Then
            PreviewHtml(mType) = eTemplateCallendarShopping(mhtmtext)
        Else
            PreviewHtml(mType) = eRunTemplateRecipes(mhtmtext, IDRecipe, True, True)
        End If

    End Sub

    '--- Nove: Priprava OtherHm na nahled
    Public Sub OtherPreviewHtm(Optional mType As Integer = 0)
        ' Stays empty when the type matches no case, and that empty text is still run through
        ' eTemplateRecipes below.
        Dim mhtmtext As String = ""

        ' Unlike RecipePreviewHtm, this always rereads the file from the application's Html folder
        ' with no cache check, then overwrites TemplatePreviewHtml for the same index.
        Select Case mType
            Case 0
                ' A missing tools page or error page exits silently; only the statistics page
                ' shows an error box.
                If System.IO.File.Exists(App.Path & "\Html\tools.htm") Then
                    mhtmtext = My.Computer.FileSystem.ReadAllText(App.Path & "\Html\tools.htm", EncodeWin)
                    TemplatePreviewHtml(mType) = mhtmtext
                Else
                    Exit Sub
                End If
            Case 10
                'Statistika
                If System.IO.File.Exists(App.Path & "\Html\statistic.htm") Then
                    mhtmtext = My.Computer.FileSystem.ReadAllText(App.Path & "\Html\statistic.htm", EncodeWin)
                    TemplatePreviewHtml(mType) = mhtmtext
                Else
                    MsgBox(Lng("ERR00029") & " '" & Lng("SET00025") & "'." & vbNewLine & Lng("ERR00030") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                    Exit Sub
                End If
            Case 2
                'Gdy neni html stranky Error nastavene
                If System.IO.File.Exists(App.Path & "\Html\error.htm") Then
                    mhtmtext = My.Computer.FileSystem.ReadAllText(App.Path & "\Html\error.htm", EncodeWin)
                    TemplatePreviewHtml(mType) = mhtmtext
                Else
                    Exit Sub
                End If
        End Select

        ' Gets the recipe ID from GetFieldValueRecipe("RID") rather than from a parameter, so the
        ' result depends on whichever recipe that function currently reports.
        OtherTemplatePreviewHtml(mType) = eTemplateRecipes(mhtmtext, GetFieldValueRecipe("RID", False), True, True)

    End Sub


    '--- Export recepty
    Public Sub nkExportContent(mTemplateName As String, mSQLWhere As String, Optional IsCategoryQuery As Boolean = False, Optional GenerateSiteMaps As Boolean = False)
        Dim i As Integer
        ' Starts with one empty column, so the outer loop runs exactly once when this is not a
        ' category export. Unset cells concatenate as nothing, so the file name parts built from
        ' them add nothing.
        Dim SQLMulti(3, 0) As String
        Dim mExtension As String
        Dim mMultipleBook As Boolean
        Dim mNewRow As Boolean
        Dim mExportBook As String
        Dim MinReciW As String = ""
        Dim SaveToFile As String = ""
        Dim mCategory() As String
        Dim mCategory2(,) As String
        Dim mi As Long, miNew As Long
        Dim mSitemapStr As String = ""
        Dim mBooksName As String
        Dim ExportTemplateString As String
        Dim mNoDisabtricalSubject As Boolean
        Dim mNoDisabtricalFileName As Boolean
        Dim mPicturePath As String
        Dim mPageCount As Long
        Dim mCategoryT As String
        Dim FInfo As FInfo = My.Forms.FInfo
        FInfo.Show()
        FInfo.FInfoText.Text = Lng("EXP00002") & "..."
        FInfo.Refresh()
        mCategoryT = ""

        ' Settings come from a .cfg beside the template, named after the template plus ".cfg". Its
        ' "0"/"1" strings convert implicitly to the Boolean flags. Without the file, the defaults
        ' give one batched .txt export named RecipeExport.
        If Dir(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg") <> "" Then
            mNewRow = GetINIFile(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg", "NewRow", "0")
            mBooksName = GetINIFile(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg", "Name", "")
            mExtension = GetINIFile(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg", "Extension", "txt")
            mNoDisabtricalSubject = GetINIFile(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg", "NoDiacriticalSubject", "0")
            mNoDisabtricalFileName = GetINIFile(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg", "NoDiacriticalFileName", "0")
            mPicturePath = GetINIFile(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg", "Picturepath", "")
            mMultipleBook = GetINIFile(App.PathApplicationData & "\Templates\Export\" & mTemplateName & ".cfg", "MultipleRow", "1")
        Else
            mNewRow = False
            mBooksName = "RecipeExport"
            mExtension = "txt"
            mNoDisabtricalSubject = False
            mNoDisabtricalFileName = False
            mPicturePath = ""
            mMultipleBook = True
        End If

        mExportBook = ""

        ' The template is read from mTemplateName exactly as given, while the settings file gets
        ' ".cfg" appended.
        ExportTemplateString = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\Export\" & mTemplateName, EncodeWin)

        ReDim SQLMulti(3, 0)
        ' Category mode adds one pass per category whose ID is 90 or more. Each row of SQLMulti
        ' holds the WHERE fragment, the localized name, the ID and the parent ID.
        If IsCategoryQuery Then
            mCategory2 = SelectSQLArrayExpanded("SELECT rID, rCategory, rParent_ID FROM Category Order BY rID")
            mi = -1
            For miNew = 0 To UBound(mCategory2, 2)
                If CInt(mCategory2(0, miNew)) >= 90 Then
                    mi = mi + 1
                    ReDim Preserve SQLMulti(3, mi)
                    SQLMulti(0, mi) = "rCategory_ID = " & mCategory2(0, miNew)
                    SQLMulti(1, mi) = Lng(mCategory2(1, miNew))
                    SQLMulti(2, mi) = mCategory2(0, miNew)
                    SQLMulti(3, mi) = mCategory2(2, miNew)
                End If
            Next miNew
        End If


        FInfo.FInfoText.Text = Lng("EXP00001") & "..."
        FInfo.Refresh()
        For i = 0 To UBound(SQLMulti, 2)
            ' Reset on every pass, so each category gets its own sitemap document.
            mSitemapStr = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbNewLine & "<urlset xmlns=""http://www.sitemaps.org/schemas/sitemap/0.9"">"
            mExportBook = ""
            If IsCategoryQuery Then
                ' The count uses only the category and rAdminSending filters. mSQLWhere is
                ' appended after those fixed conditions in the list query, so it must begin with a
                ' connective or an ORDER clause.
                FInfo.FProgress.Maximum = SelectSQL("SELECT count(rID) FROM Recipe WHERE " & SQLMulti(0, i) & " AND rAdminSending = 1")
                mCategory = SelectSQLArray("SELECT rID FROM Recipe WHERE " & SQLMulti(0, i) & " AND rAdminSending = 1 " & mSQLWhere)
            Else
                ' COUNT cannot carry the ORDER BY part, so everything from the first "ORDER",
                ' matched case-insensitively, is cut off. For example, "rX=1 ORDER BY rName"
                ' becomes "rX=1 ".
                If InStr(UCase(mSQLWhere), "ORDER") > 0 Then
                    FInfo.FProgress.Maximum = SelectSQL("SELECT count(rID) FROM Recipe WHERE " & Left(mSQLWhere, InStr(UCase(mSQLWhere), "ORDER") - 1))
                Else
                    FInfo.FProgress.Maximum = SelectSQL("SELECT count(rID) FROM Recipe WHERE " & mSQLWhere)
                End If
                mCategory = SelectSQLArray("SELECT rID FROM Recipe WHERE " & mSQLWhere)
            End If

            mPageCount = 0 : FInfo.FProgress.Value = 0
            mCategoryT = ""
            Dim x2 As Long
            Dim t As Integer
            x2 = 0
            t = 0
            ' x2 counts recipes since the last batch write; t numbers the batch files within this
            ' pass.
            For mi = 0 To UBound(mCategory)
                mPageCount = mPageCount + 1 : x2 = x2 + 1
                FInfo.FInfoText.Text = Lng("EXP00001") & "(" & mPageCount & ")..."
                InfoRepainted(mPageCount)

                ' Keeps the first recipe ID of the pass; batch file names are built by filling
                ' mBooksName for that recipe.
                If mCategoryT = "" Then
                    mCategoryT = mCategory(mi)
                End If

                mExportBook = mExportBook & eTemplateRecipes(ExportTemplateString, mCategory(mi), False, True) & vbNewLine

                If mMultipleBook = False Then
                    ' Per-recipe mode names the file by filling mBooksName for the current recipe,
                    ' lowercasing it and removing spaces and forward slashes. Backslashes remain,
                    ' so "Cat\My Soup" gives Temp\~1\cat\mysoup.txt, and the folder Temp\~1\cat\
                    ' is created first.
                    MinReciW = LCase(ReplacedString(ReplacedString(eTemplateRecipes(mBooksName, GetFieldValueRecipe("RID", False), False, False), " ", ""), "/", ""))
                    SaveToFile = App.PathApplicationData & "\Temp\~1\" & MinReciW & "." & mExtension
                    MinReciW = App.PathApplicationData & "\Temp\~1\" & Left(MinReciW, InStrRev(MinReciW, "\"))
                    If Not System.IO.Directory.Exists(MinReciW) Then MkDir(MinReciW)
                End If

                ' GetFieldValueRecipe is called without an ID, so these picture and sitemap
                ' lookups come after the template has been filled for this recipe. Picture copying
                ' happens only when the config sets a Picturepath; images are copied from the Main
                ' and Author folders into the export folder.
                If GetFieldValueRecipe("RPICTURE", False) <> "" And mPicturePath <> "" Then
                    If Not System.IO.Directory.Exists(MinReciW) Then MkDir(MinReciW)
                    If Not System.IO.Directory.Exists(MinReciW & "Pictures\") Then MkDir(MinReciW & "" & App.PicturesPath & "\")
                    If System.IO.File.Exists(App.PicturesPath & "\Main\" & GetFieldValueRecipe("RPICTURE", False)) Then
                        FileCopy(App.PicturesPath & "\Main\" & GetFieldValueRecipe("RPICTURE", False), MinReciW & "\" & App.PicturesPath & "\" & GetFieldValueRecipe("RPICTURE", False))
                    End If
                End If

                If GetFieldValueRecipe("RPICTUREAUTHOR", False) <> "" And mPicturePath <> "" Then
                    If Not System.IO.Directory.Exists(MinReciW) Then MkDir(MinReciW)
                    If Not System.IO.Directory.Exists(MinReciW & "" & App.PicturesPath & "\") Then MkDir(MinReciW & "" & App.PicturesPath & "\")
                    If System.IO.File.Exists(App.PicturesPath & "\Author\" & GetFieldValueRecipe("RPICTUREAUTHOR", False)) Then
                        FileCopy(App.PicturesPath & "\Author\" & GetFieldValueRecipe("RPICTUREAUTHOR", False), MinReciW & "\" & App.PicturesPath & "\" & GetFieldValueRecipe("RPICTUREAUTHOR", False))
                    End If
                End If

                ' In per-recipe mode each file holds exactly one recipe, because the buffer is
                ' written and cleared on every iteration.
                If mMultipleBook = False Then
                    If mExportBook <> "" Then
                        My.Computer.FileSystem.WriteAllText(SaveToFile, mExportBook, False, EncodeWin)
                    End If
                    mExportBook = ""
                End If

                ' Batched mode flushes every 50 recipes. With 120 recipes, the 50th and 100th
                ' recipes write parts _0 and _1. The remaining 20 are written as _2 after the
                ' loop. With exactly 100, the buffer is empty at the end and no third file is
                ' written.
                If mMultipleBook = True And x2 >= 50 And mExportBook <> "" Then
                    ' Drops the trailing newline added after the last recipe in the batch.
                    mExportBook = RemoveLastSeparator(mExportBook, vbNewLine)
                    ' The literal name "recipe_n_<EK_CATEGORY>" is handled here instead of being
                    ' filled as a template: the category ID from SQLMulti is used. In a
                    ' non-category export that ID is unset, which leaves just "recipe_n_".
                    If mBooksName = "recipe_n_<EK_CATEGORY>" Then
                        MinReciW = App.PathApplicationData & "\Temp\~1\" & LCase(ReplacedString(ReplacedString("recipe_n_" & SQLMulti(2, i), " ", ""), "/", ""))
                    Else
                        MinReciW = App.PathApplicationData & "\Temp\~1\" & LCase(ReplacedString(ReplacedString(eTemplateRecipes(mBooksName, mCategoryT, False, False), " ", ""), "/", ""))
                    End If
                    My.Computer.FileSystem.WriteAllText(MinReciW & "_" & t & "." & mExtension, mExportBook, False, EncodeWin)
                    mExportBook = "" : x2 = 0
                    t = t + 1
                End If

                If GenerateSiteMaps = True Then
                    ' Each entry points at the recipe by category ID and recipe ID, with "&amp;"
                    ' escaped for XML.
                    mSitemapStr = mSitemapStr & vbNewLine & "<url>" & vbNewLine & "<loc>http://www.recipes.example/recipe.php?category=" & SQLMulti(2, i) & "&amp;idrecipe=" & GetFieldValueRecipe("RID", False) & "</loc>"
                    ' lastmod is always the export date in YYYY-MM-DD form; DoplnZnak is given "0"
                    ' and width 2 for month and day.
                    mSitemapStr = mSitemapStr & vbNewLine & "<lastmod>" & Year(Now) & "-" & DoplnZnak(Month(Now), "0", 2) & "-" & DoplnZnak(Microsoft.VisualBasic.DateAndTime.Day(Now), "0", 2) & "</lastmod>"

                    mSitemapStr = mSitemapStr & vbNewLine & "<changefreq>always</changefreq>"

                    mSitemapStr = mSitemapStr & vbNewLine & "</url>"
                End If
            Next mi

            If GenerateSiteMaps = True Then mSitemapStr = mSitemapStr & vbNewLine & "</urlset>"

            ' Writes whatever remains after the last 50-recipe flush, as the next numbered part.
            If mMultipleBook = True Then
                mExportBook = RemoveLastSeparator(mExportBook, vbNewLine)
                If mBooksName = "recipe_n_<EK_CATEGORY>" Then
                    MinReciW = App.PathApplicationData & "\Temp\~1\" & LCase(ReplacedString(ReplacedString("recipe_n_" & SQLMulti(2, i), " ", ""), "/", ""))
                Else
                    MinReciW = App.PathApplicationData & "\Temp\~1\" & LCase(ReplacedString(ReplacedString(eTemplateRecipes(mBooksName, mCategoryT, False, False), " ", ""), "/", ""))
                End If
                If mExportBook <> "" And mMultipleBook = True Then
                    My.Computer.FileSystem.WriteAllText(MinReciW & "_" & t & "." & mExtension, mExportBook, False, EncodeWin)
                End If
            End If

            ' Sitemaps go to Temp\~2 in UTF-8, named by category ID, while recipe exports use
            ' EncodeWin under Temp\~1.
            If GenerateSiteMaps = True Then My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\Temp\~2\sitemap" & SQLMulti(2, i) & ".xml", mSitemapStr, False, System.Text.Encoding.UTF8)

        Next i

        ' The progress form opened at the start is closed only here, after every pass has
        ' finished.
        FInfo.Close()
        FInfo = Nothing
    End Sub


End Module
