Imports System.Drawing.Imaging
Imports FirebirdSql.Data.FirebirdClient
Imports System.Management
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Xml

Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core


Partial Module Functions
    ''' <summary>
    ''' Imports one recipe-pack XML file into the Firebird database section by section: recipes,
    ''' menus, error-recipe flags, nutritions, nutrition links and, outside admin mode, tips. Each
    ''' ByRef counter returns how many items landed in one outcome. The function returns True unless
    ''' the file is empty or any exception escapes a section. mAdminInport switches most writes from
    ''' the live tables to ADMIN_*_EDITS review tables and forces rating import on for the duration
    ''' of the call.
    ''' </summary>
    Public Function eImportRecipeFile(ByVal EcfFile As String, ByRef ChangedRecipes As Integer, ByRef ImportedRecipes As Integer, _
                                      ByRef NoChangedRecipes As Integer, ByRef ErrorIportedRecipes As Integer, _
                                      ByRef ErrorPasswordRecipe As Integer, _
                                      ByRef mErrorNoAccessPackRecipes As Integer, ByRef mDuplicityRecipes As Integer, ByRef mChangeMenu As Integer, ByRef mImportedMenu As Integer, ByRef mNoChangeMenu As Integer, ByRef mDuplicityMenu As Integer, ByRef ImportedNutrition As Integer, _
                                      ByRef ChangeNutrition As Integer, ByRef ImportedTip As Integer, _
                                      ByRef mRecipePackName As String, Optional ByVal mAdminInport As Boolean = False) As Boolean
        ' The counters are zeroed first so that the caller sees only this file's results, even
        ' when the import stops early and returns False. On an exception, the counts already
        ' reached are kept, and rows written before the failure stay in the database.
        ChangedRecipes = 0
        ImportedRecipes = 0
        NoChangedRecipes = 0
        ErrorIportedRecipes = 0
        ErrorPasswordRecipe = 0
        mDuplicityRecipes = 0

        mChangeMenu = 0
        mNoChangeMenu = 0
        mDuplicityMenu = 0

        ImportedNutrition = 0
        ChangeNutrition = 0

        ImportedTip = 0
        mImportedMenu = 0

        Dim SQL() As String
        Dim SQLArray() As String
        Dim RecipeGroupValues(6, 0) As String

        Dim xRecipeName As String = ""
        Dim xDescription As String
        Dim xProcedure As String = ""
        Dim RecipePackName As String
        Dim xAuthorEdititng As String
        Dim xImportDate As String = ""

        Dim xPacksPasswordFile As String
        Dim xPacksPassword As String

        Dim xUserName As String

        Dim nodes As XmlNodeList
        Dim node As XmlNode
        Dim xmlDoc As New XmlDocument()
        Dim i As Integer
        Dim ii As Integer

        Dim xActuellyVersion As String
        Dim xVersionData As String
        Dim UserPackNameSave As String

        Dim xAdminEditUserID As String = ""

        Dim mEditID As String = ""
        Dim mImportCategory As String = ""
        Dim mMenuCategory As String = ""

        Dim mRecipeData As Integer = 0
        Dim CategoryNode As XmlNode
        Dim IngredientsNode As XmlNode
        Dim RecipeNode As XmlNode
        Dim nNutritionsNode As XmlNode
        Dim nNutritionLinksNode As XmlNode
        Dim nTipsNode As XmlNode
        Dim IdentifiSave() As String
        Dim ParameterSave() As String


        Dim xIsErrorRecipe As String = ""

        Dim UserID As String = ""

        Dim FileInfo As System.IO.FileInfo
        Dim xRecipeID As String = ""

        Dim ImportStatus As Integer
        ' The global ImportRating flag is saved here because admin mode overrides it below. The
        ' Finally block restores it, so the override never outlives this call, even when the
        ' import throws.
        Dim xOldImportRating As Boolean = Main.App.ImportRating


        Try
            ' In admin mode, Rating elements must always reach the edit tables. Forcing the flag
            ' makes the rating filter in both header loops keep them.
            If mAdminInport Then
                Main.App.ImportRating = True
            End If

            eImportRecipeFile = True

            xAuthorEdititng = ""
            mImportCategory = ""
            xPacksPassword = ""
            xUserName = ""

            ' The length is checked before XmlDocument.Load. An empty file is reported through the
            ' Else branch at the end with a False result, rather than by the load throwing a parse
            ' exception.
            FileInfo = New System.IO.FileInfo(EcfFile)
            If FileInfo.Length <> 0 Then
                xmlDoc.Load(EcfFile)

                xActuellyVersion = "0"
                UserPackNameSave = xFunction.RemoveLastSeparator(EcfFile, mFileSuck(EcfFile))

                ' Only the Caption metadata is read here. If the file holds several Caption
                ' elements, each one overwrites the previous values, so the last one wins. A
                ' missing child element makes SelectSingleNode return Nothing, and InnerText then
                ' throws into the Catch.
                nodes = xmlDoc.SelectNodes("/ECF/Caption")
                For Each node In nodes
                    xVersionData = node.SelectSingleNode("VersionData").InnerText
                    xDescription = node.SelectSingleNode("Description").InnerText

                    RecipePackName = node.SelectSingleNode("RecipesPack").InnerText
                    xImportDate = node.SelectSingleNode("Date").InnerText

                    xPacksPasswordFile = node.SelectSingleNode("UserName").InnerText
                    xActuellyVersion = node.SelectSingleNode("VersionApp").InnerText

                    If mAdminInport Then
                        ' The admin editor key is the pack name minus its last 14 characters. For
                        ' example, a 20-character pack name yields its first 6 characters. A name
                        ' shorter than 14 characters gives Left a negative length, which throws an
                        ' ArgumentException and aborts the whole import through the Catch.
                        xAdminEditUserID = Left(RecipePackName, Len(RecipePackName) - 14)
                    End If
                Next

                ' These are the progress counters for the background display. The total is the
                ' node count of the recipe, menu, nutrition, nutrition link and tip sections,
                ' taken before any processing. Each processed node then increments the current
                ' value.
                Main.mBackbroundValue1 = 0
                Main.mBackbroundValue2 = mCIntPlus(xmlDoc.SelectNodes("/ECF/CookRecipes/Recipe").Count + _
                                                   xmlDoc.SelectNodes("/ECF/CookMenu/Menu").Count + _
                                                   xmlDoc.SelectNodes("/ECF/Nutritions/Nutrition").Count + _
                                                   xmlDoc.SelectNodes("/ECF/NutritionLinks/NutritionLink").Count + _
                                                   xmlDoc.SelectNodes("/ECF/Tips/Tip").Count)

                xRecipeID = ""

                ' IdentifiSave and ParameterSave are parallel arrays. They hold column names (the
                ' element name prefixed with "r") and the matching text values, and are handed to
                ' eQuickSaveRecipeMenu as one record.
                ReDim IdentifiSave(0)
                ReDim ParameterSave(0)
                nodes = xmlDoc.SelectNodes("/ECF/CookRecipes/Recipe")
                For Each node In nodes
                    Main.mBackbroundValue1 += 1
                    mImportCategory = ""
                    '#####################################
                    'Kategorie,rozpracovaná receptura,normy

                    For Each CategoryNode In node.SelectNodes("Heading")
                        ' These four Heading children are mandatory. xRecipeName and xProcedure
                        ' feed the duplicate check, xRecipeID chooses between insert and edit, and
                        ' xAuthorEdititng is passed through to the save.
                        xRecipeID = CategoryNode.SelectSingleNode("ID").InnerText
                        xAuthorEdititng = CategoryNode.SelectSingleNode("Owner_ID").InnerText
                        xRecipeName = CategoryNode.SelectSingleNode("Name").InnerText
                        xProcedure = CategoryNode.SelectSingleNode("Procedure").InnerText

                        ' ii is the next free slot. The first ReDim Preserve with ii = 0 shrinks
                        ' both arrays to one element, which discards the previous recipe's fields
                        ' before this heading's fields are written.
                        ii = 0
                        For i = 0 To CategoryNode.ChildNodes.Count - 1
                            ' The Rating element is dropped only when rating import is off. In
                            ' admin mode the flag was forced on, so ratings are always kept there.
                            If Not (LCase(CategoryNode.ChildNodes.Item(i).Name) = "rating" And Main.App.ImportRating = False) Then
                                ' Outside admin mode every element passes. In admin mode,
                                ' ErrorSending and Sending from the file are dropped so their file
                                ' values never reach the edit record.
                                If mAdminInport = False Or Not (mAdminInport And (LCase(CategoryNode.ChildNodes.Item(i).Name) = "errorsending" Or _
                                                                                   LCase(CategoryNode.ChildNodes.Item(i).Name) = "sending")) Then
                                    ReDim Preserve IdentifiSave(ii)
                                    ReDim Preserve ParameterSave(ii)

                                    ' Category_id is held back from the field arrays and merged
                                    ' into the category list later. The value "0" maps to category
                                    ' "18". Decrementing ii lets the next element reuse the slot
                                    ' that was just allocated.
                                    If LCase(CategoryNode.ChildNodes.Item(i).Name) = "category_id" Then
                                        If CategoryNode.ChildNodes.Item(i).InnerText = "0" Then
                                            mImportCategory = "18"
                                        Else
                                            mImportCategory = CategoryNode.ChildNodes.Item(i).InnerText
                                        End If
                                        ii = ii - 1
                                    Else
                                        ParameterSave(ii) = CategoryNode.ChildNodes.Item(i).InnerText
                                        IdentifiSave(ii) = "r" & CategoryNode.ChildNodes.Item(i).Name
                                    End If
                                    ii += 1
                                End If
                            End If
                        Next i

                        ' This converts ii from a count to the last used index. For example,
                        ' children ID, Name, Category_id and Procedure leave ii at 3 after the
                        ' loop (Category_id consumed no slot), so ii becomes 2, the index holding
                        ' Procedure.
                        ii = ii - 1

                        'Doplnění o chybějící položky
                        If CategoryNode.SelectSingleNode("ActualNet") Is Nothing Then
                            ii += 1
                            ReDim Preserve IdentifiSave(ii)
                            ReDim Preserve ParameterSave(ii)

                            IdentifiSave(ii) = "rActualNet"
                            If mAdminInport Then
                                ParameterSave(ii) = "0"
                            Else
                                ParameterSave(ii) = "1"
                            End If
                        End If

                        If CategoryNode.SelectSingleNode("ErrorSending") Is Nothing Then
                            ii += 1
                            ReDim Preserve IdentifiSave(ii)
                            ReDim Preserve ParameterSave(ii)

                            IdentifiSave(ii) = "rErrorSending"
                            ParameterSave(ii) = "0"
                        End If

                        If CategoryNode.SelectSingleNode("Sending") Is Nothing Then
                            ii += 1
                            ReDim Preserve IdentifiSave(ii)
                            ReDim Preserve ParameterSave(ii)

                            IdentifiSave(ii) = "rSending"
                            If mAdminInport Then
                                ParameterSave(ii) = "0"
                            Else
                                ParameterSave(ii) = "1"
                            End If
                        End If

                    Next
                    '########################################

                    If xRecipeID <> "ERROR" Then
                        ii = -1
                        ' The Categories elements extend the comma list started from the header's
                        ' Category_id. The inner loop appends the same ID once per child of that
                        ' Categories element. For example, IDs 3 and 7 from single-child elements
                        ' give "3,7,", which is trimmed to "3,7" below.
                        For Each CategoryNode In node.SelectNodes("Categories")
                            ii += 1
                            For i = 0 To CategoryNode.ChildNodes.Count - 1
                                mImportCategory = mImportCategory & CategoryNode.SelectSingleNode("ID").InnerText & ","
                            Next i
                        Next CategoryNode

                        ' With no category from either the header or the Categories elements, the
                        ' recipe falls back to category "18", the same value used for a header
                        ' Category_id of "0".
                        If mImportCategory = "" Then
                            mImportCategory = "18"
                        End If
                        mImportCategory = xFunction.RemoveLastSeparator(mImportCategory, ",")

                        ' The category list is appended as one more field after the header fields
                        ' and defaults, so rCategory_id is always the last entry at this point.
                        ReDim Preserve IdentifiSave(UBound(IdentifiSave) + 1)
                        ReDim Preserve ParameterSave(UBound(ParameterSave) + 1)
                        IdentifiSave(UBound(IdentifiSave)) = "rCategory_id"
                        ParameterSave(UBound(ParameterSave)) = mImportCategory

                        '#####################################
                        'Ingredience

                        ii = -1
                        ' The ingredient table is built as column names plus a value matrix. SQL
                        ' takes its column names from the first Ingredients element only, so later
                        ' ingredients are assumed to have children in the same order.
                        ReDim SQL(0)
                        ReDim RecipeGroupValues(8, 0)
                        For Each IngredientsNode In node.SelectNodes("Ingredients")
                            ii += 1
                            For i = 0 To IngredientsNode.ChildNodes.Count - 1
                                If ii = 0 Then
                                    ReDim Preserve SQL(i)
                                    SQL(i) = "r" & IngredientsNode.ChildNodes.Item(i).Name
                                End If
                                ' ReDim Preserve can only grow the last dimension, so ingredients
                                ' are the last index and fields the first. The first dimension is
                                ' fixed at 0 to 8, so an Ingredients element with more than nine
                                ' children throws IndexOutOfRange and fails the whole import.
                                ReDim Preserve RecipeGroupValues(8, ii)
                                RecipeGroupValues(i, ii) = IngredientsNode.ChildNodes.Item(i).InnerText
                            Next i
                        Next IngredientsNode

                        If mAdminInport Then
                            ' In admin mode, an ID not yet in Recipe is a new recipe. It goes
                            ' through the name and procedure duplicate check and is saved
                            ' directly. An existing ID becomes an edit record instead.
                            If Firebird.SelectSQL("SELECT rID FROM Recipe Where rID = " & SaveField(xRecipeID, 0)) = "" Then
                                'Kontrolou je defaněí den HEADING
                                If eExistRecipe(xRecipeName, xProcedure, False, xRecipeID) = False Then
                                    ImportStatus = eQuickSaveRecipeMenu(xRecipeID, IdentifiSave, ParameterSave, SQL, RecipeGroupValues, mRecipePackName, True, xAuthorEdititng, False, "", False, "", True)
                                Else
                                    ImportStatus = 5
                                End If
                            Else
                                ' The editor user is resolved at most once per call from the
                                ' pack-derived key. Later admin branches in every section reuse
                                ' the cached UserID.
                                If UserID = "" Then
                                    UserID = mAdminUserSave(xAdminEditUserID)

                                End If

                                ReDim Preserve IdentifiSave(UBound(IdentifiSave) + 1)
                                ReDim Preserve ParameterSave(UBound(ParameterSave) + 1)
                                IdentifiSave(UBound(IdentifiSave)) = "rEditorUser_ID"
                                ParameterSave(UBound(ParameterSave)) = UserID

                                ReDim Preserve IdentifiSave(UBound(IdentifiSave) + 1)
                                ReDim Preserve ParameterSave(UBound(ParameterSave) + 1)
                                IdentifiSave(UBound(IdentifiSave)) = "rEditID"
                                ' The edit number is the current maximum plus one, read just
                                ' before the save. For example, a maximum rEditID of 41 gives 42,
                                ' which is stored in the record and also passed to the save call.
                                mEditID = mCInt(Firebird.SelectSQL("SELECT max(rEditID) FROM ADMIN_RECIPE_EDITS")) + 1
                                ParameterSave(UBound(ParameterSave)) = mEditID

                                ImportStatus = eQuickSaveRecipeMenu(xRecipeID, IdentifiSave, ParameterSave, SQL, RecipeGroupValues, mRecipePackName, True, xAuthorEdititng, True, mEditID, False, "", True)
                            End If
                        Else
                            'Kontrolou je defaněí den HEADING
                            If eExistRecipe(xRecipeName, xProcedure, False, xRecipeID) = True Then
                                ImportStatus = 5
                            Else
                                ImportStatus = eQuickSaveRecipeMenu(xRecipeID, IdentifiSave, ParameterSave, SQL, RecipeGroupValues, mRecipePackName, True, xAuthorEdititng, False, "", False, "", True)

                            End If
                        End If

                        ' This maps the save outcome to the caller's counters. Status 0 means
                        ' imported, 1 changed, 2 and 4 unchanged, 3 error, and 5 duplicate, which
                        ' is set locally by the existence checks.
                        Select Case ImportStatus
                            Case 0
                                ImportedRecipes += 1
                            Case 1
                                ChangedRecipes += 1
                            Case 2
                                NoChangedRecipes += 1
                            Case 3
                                ErrorIportedRecipes += 1
                            Case 4
                                NoChangedRecipes += 1
                            Case 5
                                mDuplicityRecipes += 1
                        End Select
                    Else
                        ErrorIportedRecipes += 1
                    End If
                Next node

                '###################################################################################################
                '###################################################################################################
                'Nabídka
                For Each node In xmlDoc.SelectNodes("/ECF/CookMenu/Menu")
                    Main.mBackbroundValue1 += 1
                    For Each CategoryNode In node.SelectNodes("Heading")
                        ' mRecipeData counts menu headings processed. At the end it decides
                        ' whether tags are optimized, so a file with recipes but no menu headings
                        ' skips that step.
                        mRecipeData += 1

                        xRecipeID = CategoryNode.SelectSingleNode("ID").InnerText
                        xAuthorEdititng = CategoryNode.SelectSingleNode("Owner_ID").InnerText
                        xRecipeName = CategoryNode.SelectSingleNode("Name").InnerText

                        mMenuCategory = ""

                        ii = 0
                        For i = 0 To CategoryNode.ChildNodes.Count - 1
                            If Not (LCase(CategoryNode.ChildNodes.Item(i).Name) = "rating" And Main.App.ImportRating = False) Then
                                ' Menu headings use the same filtering as recipe headings, with
                                ' one addition: the Author element is always excluded from the
                                ' saved fields.
                                If mAdminInport = False Or Not (mAdminInport And (LCase(CategoryNode.ChildNodes.Item(i).Name) = "errorsending" Or _
                                                                                   LCase(CategoryNode.ChildNodes.Item(i).Name) = "sending")) And _
                                    (LCase(CategoryNode.ChildNodes.Item(i).Name) <> "author") Then
                                    ReDim Preserve IdentifiSave(ii)
                                    ReDim Preserve ParameterSave(ii)

                                    If LCase(CategoryNode.ChildNodes.Item(i).Name) = "category_id" Then
                                        If CategoryNode.ChildNodes.Item(i).InnerText = "0" Then
                                            ' For menus, a header Category_id of "0" maps to
                                            ' category "1", not the recipe default of "18". The
                                            ' value is kept out of the field arrays in the same
                                            ' way.
                                            mMenuCategory = "1"
                                        Else
                                            mMenuCategory = CategoryNode.ChildNodes.Item(i).InnerText
                                        End If
                                        ii = ii - 1
                                    Else
                                        ParameterSave(ii) = CategoryNode.ChildNodes.Item(i).InnerText
                                        IdentifiSave(ii) = "r" & CategoryNode.ChildNodes.Item(i).Name
                                    End If
                                    ii += 1

                                End If
                            End If
                        Next

                        ii = ii - 1

                        If CategoryNode.SelectSingleNode("ActualNet") Is Nothing Then
                            ii = ii + 1
                            ReDim Preserve IdentifiSave(ii)
                            ReDim Preserve ParameterSave(ii)

                            IdentifiSave(ii) = "rActualNet"
                            If mAdminInport Then
                                ParameterSave(ii) = "0"
                            Else
                                ParameterSave(ii) = "1"
                            End If
                        End If

                        If CategoryNode.SelectSingleNode("Sending") Is Nothing Then
                            ii = ii + 1
                            ReDim Preserve IdentifiSave(ii)
                            ReDim Preserve ParameterSave(ii)

                            IdentifiSave(ii) = "rSending"
                            If mAdminInport Then
                                ParameterSave(ii) = "0"
                            Else
                                ParameterSave(ii) = "1"
                            End If
                        End If
                    Next

                    ii = -1
                    ReDim SQL(0)
                    ReDim RecipeGroupValues(3, 0)
                    xProcedure = ""

                    ' Each Categories element contributes its ID once here. The list is trimmed of
                    ' its trailing comma, and an empty result defaults to "1".
                    For Each CategoryNode In node.SelectNodes("Categories")
                        mMenuCategory = mMenuCategory & CategoryNode.SelectSingleNode("ID").InnerText & ","
                    Next CategoryNode

                    If mMenuCategory = "" Then
                        mMenuCategory = "1"
                    End If
                    mMenuCategory = xFunction.RemoveLastSeparator(mMenuCategory, ",")


                    ReDim Preserve IdentifiSave(UBound(IdentifiSave) + 1)
                    ReDim Preserve ParameterSave(UBound(ParameterSave) + 1)
                    IdentifiSave(UBound(IdentifiSave)) = "rCategory_id"
                    ParameterSave(UBound(ParameterSave)) = mMenuCategory

                    ii = -1
                    ReDim SQL(0)
                    ReDim RecipeGroupValues(3, 0)
                    xProcedure = ""

                    ' Each Recipes element is one menu entry. Its children become columns in SQL
                    ' (taken from the first entry) and values in RecipeGroupValues. The first
                    ' dimension holds four fields (0 to 3), so a fifth child throws.
                    For Each RecipeNode In node.SelectNodes("Recipes")
                        If RecipeNode.SelectSingleNode("Recipe_ID").InnerText <> "" Then
                            ' The Recipe_IDs are gathered into a comma-and-space list. For
                            ' example, IDs 12 and 15 give "12, 15" after the trailing separator is
                            ' removed.
                            xProcedure = xProcedure & RecipeNode.SelectSingleNode("Recipe_ID").InnerText & ", "
                        End If
                        ii += 1
                        For i = 0 To RecipeNode.ChildNodes.Count - 1
                            If ii = 0 Then
                                ReDim Preserve SQL(i)
                                SQL(i) = "r" & RecipeNode.ChildNodes.Item(i).Name
                            End If
                            ReDim Preserve RecipeGroupValues(3, ii)
                            RecipeGroupValues(i, ii) = RecipeNode.ChildNodes.Item(i).InnerText
                        Next i
                    Next RecipeNode

                    xProcedure = xFunction.RemoveLastSeparator(xProcedure, ", ")

                    If mAdminInport Then
                        ' The admin flow for menus mirrors the one for recipes. A menu ID missing
                        ' from DININGMENU is saved as new, without a duplicate check, while an
                        ' existing one gets an editor user and the next number from
                        ' ADMIN_DININGMENU_EDITS.
                        If Firebird.SelectSQL("SELECT rID FROM DININGMENU Where rID = " & SaveField(xRecipeID, 0)) = "" Then
                            ImportStatus = eQuickSaveRecipeMenu(xRecipeID, IdentifiSave, ParameterSave, SQL, RecipeGroupValues, mRecipePackName, True, xAuthorEdititng, False, "", False, "", False)
                        Else
                            If UserID = "" Then
                                UserID = mAdminUserSave(xAdminEditUserID)

                            End If

                            ReDim Preserve IdentifiSave(UBound(IdentifiSave) + 1)
                            ReDim Preserve ParameterSave(UBound(ParameterSave) + 1)
                            IdentifiSave(UBound(IdentifiSave)) = "rEditorUser_ID"
                            ParameterSave(UBound(ParameterSave)) = UserID

                            ReDim Preserve IdentifiSave(UBound(IdentifiSave) + 1)
                            ReDim Preserve ParameterSave(UBound(ParameterSave) + 1)
                            IdentifiSave(UBound(IdentifiSave)) = "rEditID"
                            mEditID = mCInt(Firebird.SelectSQL("SELECT max(rEditID) FROM ADMIN_DININGMENU_EDITS")) + 1
                            ParameterSave(UBound(ParameterSave)) = mEditID

                            ImportStatus = eQuickSaveRecipeMenu(xRecipeID, IdentifiSave, ParameterSave, SQL, RecipeGroupValues, mRecipePackName, True, xAuthorEdititng, True, mEditID, False, "", False)
                        End If
                    Else
                        ' Outside admin mode, menu duplicates are detected by name together with
                        ' the joined category list, not by the recipe contents.
                        If eExistMenu(xRecipeName, mMenuCategory, False, xRecipeID) = True Then
                            ImportStatus = 5
                        Else

                            ImportStatus = eQuickSaveRecipeMenu(xRecipeID, IdentifiSave, ParameterSave, SQL, RecipeGroupValues, mRecipePackName, False, xAuthorEdititng, False, "", False, "", False)

                        End If
                    End If

                    ' For menus, only statuses 0, 1, 2 and 5 are counted. An error (3) or status 4
                    ' leaves every menu counter unchanged.
                    Select Case ImportStatus
                        Case 0
                            mImportedMenu += 1
                        Case 1
                            mChangeMenu += 1
                        Case 2
                            mNoChangeMenu += 1
                        Case 3

                        Case 4

                        Case 5
                            mDuplicityMenu += 1
                    End Select
                Next node
                '###################################################################################################
                '###################################################################################################
                'Chybné recepty
                For Each node In xmlDoc.SelectNodes("/ECF/CookErorRecipes/Recipe")
                    Main.mBackbroundValue1 += 1
                    ' These error-recipe entries carry only an ID and a flag. They do not add to
                    ' the progress total computed at the start, but they still advance the current
                    ' value.
                    xRecipeID = node.SelectSingleNode("ID").InnerText
                    xIsErrorRecipe = node.SelectSingleNode("IsErrorRecipe").InnerText

                    If mAdminInport Then
                        If UserID = "" Then
                            UserID = mAdminUserSave(xAdminEditUserID)
                        End If

                        ' In admin mode, the flag is recorded as a new row in
                        ' ADMIN_ERORRECIPES_RECIPES with RID set to the current maximum plus one,
                        ' the Caption date and an admin status of 0. Outside admin mode, the
                        ' existing recipe's RISERRORRECIPE column is updated in place. Either way
                        ' the entry is counted as a changed recipe.
                        SQLArray = New String() {"INSERT INTO ADMIN_ERORRECIPES_RECIPES (RID, RRECIPE_ID, RDATE, REDITORUSER_ID, RISEROR, RADMINSTATUS) VALUES (", _
                                                 CStr(mCInt(Firebird.SelectSQL("SELECT max(RID) FROM ADMIN_ERORRECIPES_RECIPES")) + 1), ", ", _
                                                 SaveField(xRecipeID, 0), ", ", SaveField(xImportDate, 3), ", ", SaveField(UserID, 1), ", ", _
                                                 SaveField(xIsErrorRecipe, 1), ", 0)"}
                        AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)
                    Else
                        'Vrátit řádek jako chybně načtený
                        AuxiliaryFunction.ExecuteSQL("UPDATE RECIPE SET RISERRORRECIPE = " & SaveField(xIsErrorRecipe, 2) & " WHERE RID = " & SaveField(xRecipeID, 0), False)
                    End If

                    ChangedRecipes += 1
                Next node

                ' ParameterSave is reallocated as a six-slot buffer for the nutrition fields, in
                ' the order Name, Energy, Protein, Carbohydrate, Fats, PieceOf. This discards the
                ' last menu's field list.
                ReDim ParameterSave(5)
                '###################################################################################################
                '###################################################################################################
                'Nutrice
                For Each nNutritionsNode In xmlDoc.SelectNodes("/ECF/Nutritions/Nutrition")
                    Main.mBackbroundValue1 += 1
                    ParameterSave(0) = nNutritionsNode.SelectSingleNode("Name").InnerText
                    ParameterSave(1) = nNutritionsNode.SelectSingleNode("Energy").InnerText
                    ParameterSave(2) = nNutritionsNode.SelectSingleNode("Protein").InnerText
                    ParameterSave(3) = nNutritionsNode.SelectSingleNode("Carbohydrate").InnerText
                    ParameterSave(4) = nNutritionsNode.SelectSingleNode("Fats").InnerText
                    ParameterSave(5) = nNutritionsNode.SelectSingleNode("PieceOf").InnerText

                    ' Admin imports only queue nutrition rows in ADMIN_NUTRITION_EDITS, with the
                    ' next REDITID and a NULL note, and do not increment any nutrition counter.
                    If mAdminInport Then
                        If UserID = "" Then
                            UserID = mAdminUserSave(xAdminEditUserID)
                        End If

                        SQLArray = New String() {"INSERT INTO ADMIN_NUTRITION_EDITS (REDITID, REDITORUSER_ID, RADMINSTATUS, RNAME, RNOTE, RPIECEOF, RENERGY, RPROTEIN, RCARBOHYDRATE, RFATS, RSTATUS) VALUES (", _
                                                 CStr(mCInt(Firebird.SelectSQL("SELECT max(REDITID) FROM ADMIN_NUTRITION_EDITS")) + 1), ",", SaveField(UserID, 1), ", 0, ", SaveField(ParameterSave(0), 0), ", NULL, ", SaveField(ParameterSave(5), 0), ", ", _
                                                 SaveField(ParameterSave(1), 0), ", ", SaveField(ParameterSave(2), 0), ", ", SaveField(ParameterSave(3), 0), ", ", SaveField(ParameterSave(4), 0), ", 0)"}
                        AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)
                    Else
                        ' Nutritions are matched by name. The count comes back as text, so only
                        ' the exact string "0" leads to an insert. An existing name is overwritten
                        ' only when ImportEditNutrition is enabled, and is otherwise left
                        ' untouched and uncounted.
                        If Firebird.SelectSQL("SELECT count(*) FROM NUTRITION Where rName = " & SaveField(ParameterSave(0), 0)) = "0" Then
                            SQLArray = New String() {"INSERT INTO NUTRITION (RNAME, RENERGY, RPROTEIN, RCARBOHYDRATE, RFATS, RPIECEOF, RSTATUS) VALUES (", _
                                                     SaveField(ParameterSave(0), 0), ", ", SaveField(ParameterSave(1), 1), ", ", SaveField(ParameterSave(2), 1), _
                                                     ", ", SaveField(ParameterSave(3), 1), ", ", SaveField(ParameterSave(4), 1), ", ", SaveField(ParameterSave(5), 1), ", 0)"}
                            AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)

                            ImportedNutrition += 1
                        Else
                            If Main.App.ImportEditNutrition Then
                                SQLArray = New String() {"UPDATE NUTRITION SET RENERGY = ", SaveField(ParameterSave(1), 1), ", RPROTEIN = ", SaveField(ParameterSave(2), 1), _
                                                           ", RCARBOHYDRATE = ", SaveField(ParameterSave(3), 1), ", RFATS = ", SaveField(ParameterSave(4), 1), ", RPIECEOF = ", SaveField(ParameterSave(5), 1), _
                                                           ", RSTATUS = 0 WHERE RNAME = ", SaveField(ParameterSave(0), 0)}
                                AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)

                                ChangeNutrition += 1
                            End If
                        End If

                    End If
                Next nNutritionsNode
                ' The buffer is reduced to two slots: the nutrition name and the ingredient
                ' caption it links to.
                ReDim ParameterSave(1)
                '###################################################################################################
                '###################################################################################################
                'NutritionLinks
                For Each nNutritionLinksNode In xmlDoc.SelectNodes("/ECF/NutritionLinks/NutritionLink")
                    Main.mBackbroundValue1 += 1
                    ParameterSave(0) = nNutritionLinksNode.SelectSingleNode("Nutrition_Name").InnerText
                    ParameterSave(1) = nNutritionLinksNode.SelectSingleNode("Ingredients_Caption").InnerText

                    ' In admin mode, a link is written to ADMIN_NUTRITIONLINK_EDITS. There is no
                    ' Else, so processing then continues into the NUTRITIONLINK insert or update
                    ' below as well.
                    If mAdminInport Then
                        If UserID = "" Then
                            UserID = mAdminUserSave(xAdminEditUserID)
                        End If

                        SQLArray = New String() {"INSERT INTO ADMIN_NUTRITIONLINK_EDITS (REDITID, REDITORUSER_ID, RADMINSTATUS, NUTRITION_NAME, INGREDIENTS_CAPTION, RSTATUS) VALUES (", _
                                                 CStr(mCInt(Firebird.SelectSQL("SELECT max(REDITID) FROM ADMIN_NUTRITIONLINK_EDITS")) + 1), ",", SaveField(UserID, 1), ", 0, ", SaveField(ParameterSave(0), 0), ", ", _
                                                 SaveField(ParameterSave(1), 0), ", 0)"}
                        AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)

                    End If

                    ' Links are keyed by ingredient caption, so a second link for the same caption
                    ' updates the nutrition name instead of adding a row. Links share the
                    ' ImportedNutrition and ChangeNutrition counters with nutritions.
                    If Firebird.SelectSQL("SELECT count(*) FROM NUTRITIONLINK Where INGREDIENTS_CAPTION = " & SaveField(ParameterSave(1), 0)) = "0" Then
                        SQLArray = New String() {"INSERT INTO NUTRITIONLINK (NUTRITION_NAME, INGREDIENTS_CAPTION, RSTATUS) VALUES (", _
                                                 SaveField(ParameterSave(0), 0), ", ", SaveField(ParameterSave(1), 0), ", 0)"}
                        AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)

                        ImportedNutrition += 1
                    Else
                        If Main.App.ImportEditNutrition Then
                            AuxiliaryFunction.ExecuteSQL("UPDATE NUTRITIONLINK SET NUTRITION_NAME = " & SaveField(ParameterSave(0), 0) & ", RSTATUS = 0 WHERE Ingredients_Caption = " & SaveField(ParameterSave(1), 0), False)
                            ChangeNutrition += 1
                        End If
                    End If
                Next nNutritionLinksNode

                '###################################################################################################
                '###################################################################################################
                If mAdminInport = False Then
                    ' Tips are imported only outside admin mode. The five-slot buffer holds ID,
                    ' Text, Caption, IsHTMLBody and Category in that order.
                    ReDim ParameterSave(4)

                    For Each nTipsNode In xmlDoc.SelectNodes("/ECF/Tips/Tip")
                        Main.mBackbroundValue1 += 1
                        ParameterSave(0) = nTipsNode.SelectSingleNode("ID").InnerText
                        ParameterSave(1) = nTipsNode.SelectSingleNode("Text").InnerText
                        ParameterSave(2) = nTipsNode.SelectSingleNode("Caption").InnerText
                        ParameterSave(3) = nTipsNode.SelectSingleNode("IsHTMLBody").InnerText
                        ParameterSave(4) = nTipsNode.SelectSingleNode("Category").InnerText

                        ' Tips are matched by ID. A new ID is inserted and an existing one is
                        ' overwritten unconditionally. Both outcomes increment ImportedTip, so it
                        ' counts tips written rather than only new ones.
                        If Firebird.SelectSQL("SELECT count(*) FROM TIPS Where rID = " & SaveField(ParameterSave(0), 1)) = "0" Then
                            SQLArray = New String() {"INSERT INTO TIPS (RID, RTEXT, RCAPTION, RISHTMLBODY, RCATEGORY) VALUES (", _
                                                     SaveField(ParameterSave(0), 1), ",", SaveField(ParameterSave(1), 0), ",", SaveField(ParameterSave(2), 0), ",", _
                                                     SaveField(ParameterSave(3), 1), ",", SaveField(ParameterSave(4), 1), ")"}
                            AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)

                            ImportedTip += 1
                        Else
                            SQLArray = New String() {"UPDATE TIPS SET RTEXT = ", SaveField(ParameterSave(1), 0), ", RCAPTION = ", SaveField(ParameterSave(2), 0), ", RISHTMLBODY = ", _
                                                     SaveField(ParameterSave(3), 1), ", RCATEGORY = ", SaveField(ParameterSave(4), 1), " WHERE RID = ", SaveField(ParameterSave(0), 0)}
                            AuxiliaryFunction.ExecuteSQL(String.Concat(SQLArray), False)

                            ImportedTip += 1
                        End If
                    Next nTipsNode

                    ' Tag optimization runs once after everything else has been written, and only
                    ' when at least one menu heading was processed.
                    If mRecipeData > 0 Then
                        xInternal.OptimalizeTags()
                    End If
                End If

            Else
                ' A zero-length file writes a log entry and returns False. The counters stay at
                ' zero because no section ran.
                GlobalProcedurs.WriteErrorLog("Soubor'" & EcfFile & "' má nulovou délku")
                eImportRecipeFile = False
            End If
        Catch ex As Exception
            ' The log entry combines the localized message, the pack file, the exception message,
            ' the stack trace and, when present, the inner exception. The False result tells the
            ' caller the file was not fully imported.
            GlobalProcedurs.WriteErrorLog(Lng("ELG00008") & ": " & "RecipePack='" & mFileSuck(EcfFile) & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.StackTrace & vbNewLine & _
                          If(ex.InnerException Is Nothing, "", ex.InnerException.ToString))
            eImportRecipeFile = False
        Finally
            Main.App.ImportRating = xOldImportRating
        End Try
    End Function

End Module
