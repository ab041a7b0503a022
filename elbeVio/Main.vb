''' <summary>
''' Holds the program's shared data types, global state and startup routines. Recipes, menus,
''' shopping lists, calendar rows, export and backup settings each get a structure, and one
''' SetingsEK record lives in App. Inicializace runs startup in order: it collects .ecf arguments
''' into RecipePackParam, copies them into NewRecipes through mCopyRecipePackFromParam, picks the
''' language, sets the picture path, creates the folder tree and connects tables. It reads App.Path
''' and App.PathApplicationData, so both must be set before it is called. mAutoImport later offers
''' to import the packs left in NewRecipes. CallendarTry appends a reminder to MainInfo, and
''' ShowVideo wraps an HTML fragment into a page for a WebBrowser.
''' </summary>
Module Main
    ''' <summary>
    ''' Remembers the arguments of the last grid load, stored in mLastParameterLoadMainGrid; mGrid
    ''' and mInfoPanel are class types, so the structure keeps references to the live controls, not
    ''' copies of them.
    ''' </summary>
    Structure LastParameter
        Dim mOrder As String
        Dim mWhere As String
        Dim mWhereText As String
        Dim mWhereDeniedIngredients As String
        Dim mSelectedID As String
        Dim mGrid As DataGridView
        Dim mInfoPanel As ToolStripStatusLabel
    End Structure

#Region "Detailni nacitani jednoho receptu"
    ''' <summary>
    ''' Value-type record of one recipe; assigning it copies the scalar fields, but Procedures,
    ''' Ingredients_ and TagList are arrays and therefore reference types, so two copies share the
    ''' same arrays until one of them is re-dimensioned or reassigned.
    ''' </summary>
    Structure Recipe
        Dim Id As String
        Dim Category As String
        Dim SubCategory As String
        Dim Name As String
        Dim Time As Integer
        Dim Difficulty As Integer
        Dim IsCheck As Boolean
        Dim Rating As Integer
        Dim Status As Integer
        Dim Owner As String
        Dim Country As String
        Dim IsBIO As Boolean
        Dim BodyCount As Double
        Dim Unit As String
        Dim IsVerifing As Boolean
        Dim Picture As String
        Dim IsSending As Boolean
        Dim IsErrorSending As Boolean
        Dim Note As String
        Dim IsNoConversion As Boolean
        Dim Favourite As Boolean
        Dim Date_ As String
        Dim Author As String
        Dim WWW As String
        Dim PictureAuthor As String
        Dim IsErrorRecipe As Boolean
        Dim IsOnlineRecipe As Boolean
        Dim IsActualNet As Boolean
        Dim UserItem1 As String
        Dim UserItem2 As String
        Dim UserItem3 As String
        Dim SearchText As String
        Dim Pack As String
        Dim Language As String
        Dim Procedure_Temp As String
        Dim Procedures() As Procedure
        Dim Video As String
        Dim IsHealthy As Boolean
        Dim Ingredients_() As Ingredients
        Dim EnergyValue As Integer
        Dim Protein As Double
        Dim Carbohydrate As Double
        Dim Fats As Double
        Dim Tags As String
        Dim TagList() As String
    End Structure

    Structure Procedure
        Dim Text As String
        Dim Picture As String
    End Structure

    Structure Ingredients
        Dim id As String
        Dim IsTitle As Boolean
        Dim Picture As String
        Dim Quantity As String
        Dim Unit As String
        Dim Text As String
        Dim Note As String
        Dim IsConvert As Boolean
    End Structure
#End Region

#Region "Detailni nacitani jednoho receptu"
    ''' <summary>
    ''' A shopping list is a name plus rows; each row carries Recipe_ID and Ingredient_ID as strings
    ''' alongside its quantity, unit and caption.
    ''' </summary>
    Structure ShoppingList
        Dim Name As String
        Dim Row() As ShoppingListRow
    End Structure

    Structure ShoppingListRow
        Dim Quantity As String
        Dim Unit As String
        Dim Caption As String
        Dim Recipe_ID As String
        Dim Ingredient_ID As String
    End Structure

#End Region

#Region "Detailni nacitani jednoho receptu"
    ''' <summary>
    ''' One calendar period with three independent row arrays, each row pairing a date text with a
    ''' Recipes string.
    ''' </summary>
    Structure CallendarRecipes
        Dim Period As String
        Dim Row1() As CallendaRecipesRow
        Dim Row2() As CallendaRecipesRow
        Dim Row3() As CallendaRecipesRow
    End Structure

    Structure CallendaRecipesRow
        Dim DateText As String
        Dim Recipes As String
    End Structure

#End Region

#Region "Detailni nacitani jednoho receptu"
    Structure RecMenu
        Dim Id As String
        Dim Category As String
        Dim SubCategory As String
        Dim Name As String
        Dim Time As Integer
        Dim Difficulty As Integer
        Dim IsCheck As Boolean
        Dim Rating As Integer
        Dim Status As Integer
        Dim Owner As String
        Dim IsVerifing As Boolean
        Dim IsSending As Boolean
        Dim IsErrorSending As Boolean
        Dim Note As String
        Dim Favourite As Boolean
        Dim Date_ As String
        Dim UserItem1 As String
        Dim UserItem2 As String
        Dim UserItem3 As String
        Dim Pack As String
        Dim Tags As String
        Dim TagList() As String
        Dim EnergyValue As Integer
        Dim Protein As Double
        Dim Carbohydrate As Double
        Dim Fats As Double
    End Structure

    Structure RecipeMenuItems
        Dim Id As String
        Dim List As Integer
        Dim RecipeID As String
    End Structure

    ''' <summary>
    ''' Same fields as RecMenu plus the Recipes array of RecipeMenuItems; CashMenu is declared with
    ''' this richer type.
    ''' </summary>
    Structure RecMenuAvanced
        Dim Id As String
        Dim Category As String
        Dim SubCategory As String
        Dim Name As String
        Dim Time As Integer
        Dim Difficulty As Integer
        Dim IsCheck As Boolean
        Dim Rating As Integer
        Dim Status As Integer
        Dim Owner As String
        Dim IsVerifing As Boolean
        Dim IsSending As Boolean
        Dim IsErrorSending As Boolean
        Dim Note As String
        Dim Favourite As Boolean
        Dim Date_ As String
        Dim UserItem1 As String
        Dim UserItem2 As String
        Dim UserItem3 As String
        Dim Pack As String
        Dim Tags As String
        Dim TagList() As String
        Dim EnergyValue As Integer
        Dim Protein As Double
        Dim Carbohydrate As Double
        Dim Fats As Double
        Dim Recipes() As RecipeMenuItems

    End Structure
#End Region

#Region "Update Sturcts"
    Structure PsswdPck
        Dim RecipePackName As String
        Dim Password As String
    End Structure
#End Region

#Region "Export Sturcts"
    Structure CFGExport
        Dim MultipleRow As Boolean
        Dim NewRow As Boolean
        Dim Name As String
        Dim Extension As String
        Dim NoDiacriticalSubject As Boolean
        Dim NoDiacriticalFileName As Boolean
    End Structure
#End Region

#Region "Backup Sturcts"
    Structure FieldHeader
        Dim Name As String
        Dim Type As Integer
    End Structure

    ''' <summary>
    ''' Backup payload: DBValues is a two-dimensional string array, while field names and their
    ''' integer types sit in two separate one-dimensional arrays that must be filled consistently
    ''' with it.
    ''' </summary>
    Structure DBBackupData
        Dim DBFields() As String
        Dim DBValues(,) As String
        Dim DBFieldsTypes() As Integer
    End Structure
#End Region

#Region "Main Nsatavení"
    ''' <summary>
    ''' Settings record for the whole program, held in the single global App; Inicializace fills
    ''' Language, EKAdmin, PicturesPath and OnlineRunning, while the path members it reads must
    ''' already be set.
    ''' </summary>
    Structure SetingsEK
        Dim DBPath As String
        Dim Path As String
        Dim PathApplicationData As String
        Dim PathStartup As String
        Dim PathProject As String
        Dim Work As String
        Dim Development As Boolean
        Dim EditInidata As Boolean
        Dim WindowState As Integer
        Dim Language As String
        Dim CommercialRun As Boolean
        Dim EndDemo As Boolean
        Dim AppReady As Boolean
        Dim AppRedyUserAction As Boolean
        Dim AppDBRunUpdate As Integer
#Region "Oddělení datového a uživatelského nastavení"
        Dim PrepocetReceptu As Boolean
        Dim KonverzeZlomku As Boolean
        Dim ImportKonverzeZlomku As Boolean
        Dim UpozornovatDuplicitniRecepty As Boolean
        Dim ImportDuplicitniRecepty As Boolean
        Dim AutomatickyVyzkouseno As Boolean
#End Region
        Dim EmailAdresa As String
        Dim NazevUzivatele As String
        Dim ExportUmisteniCWR As String
        Dim ExportPictureCWR As String
        Dim ExportPicturePPCCWR As String

        Dim AdresarZalohyDat As String

#Region "Oddělení datového a vzhledového nastavení"
        Dim PoSpusteniVsechnyRecepty As Boolean
        Dim HelpFile As String
        Dim NazevAplikace As String
        Dim TiskEcek As Boolean
        Dim NovyReceptMaxDni As Integer
        Dim KontrolovatAktualizace As Boolean
        Dim EKAdmin As Boolean
        Dim UserFieldDefName1 As String
        Dim UserFieldDefName2 As String
        Dim UserFieldDefName3 As String
        Dim UserFieldDefVisible1 As Boolean
        Dim UserFieldDefVisible2 As Boolean
        Dim UserFieldDefVisible3 As Boolean

#End Region

#Region "Oddělení datového a interního nastavení"
        Dim ParametryHlavOkna As String
        Dim MainGridHeight As Integer
        Dim DefaultOmezeni2 As String
        Dim DoplnkoveOmezeni As String
        Dim QuickOmezeni1 As String
        Dim QuickOmezeni2 As String
        Dim QuickOmezeniMenu1 As String
        Dim QuickOmezeniMenu2 As String
        Dim OmezeniCheck2 As Boolean
        Dim OmezeniVerifing2 As Boolean
        Dim OmezeniSelf2 As Boolean
        Dim OmezeniNoIngredients As Boolean
        Dim OmezeniSubCategory2 As Integer
        Dim DefaultRazeni As String
        Dim DefaultRazeniSmer As String
        Dim DefaultPocetPorci As Integer
        Dim DefaultRazeni2 As String
        Dim DefaultRazeniSmer2 As String
        Dim ZobrazovatPomocnika As Boolean
        Dim HeightRows As Integer
#End Region

#Region "Šablony"
        Dim Template As String
        Dim TemplateMasterSize As Integer
#End Region
#Region "eKucharka"
        Dim Ekucharka_ID As String
        Dim DefaulCountry As Integer
        Dim DefaultAuthorName As String
        Dim DefaultAuthorPicture As String
        Dim DefaultUnit As String
        Dim DefaultLanguage As String
        Dim DefaultWeightUnit As String
        Dim DefaultCapacityUnit As String
#End Region
        Dim DataVersion As Integer
        Dim ZakazaneSuroviny As String
        Dim ZakazaneSurovinySQL As String
        Dim DefaultCountry As String
        Dim OnlineRunning As Boolean
        Dim CheckConnectionInternet As Integer
        Dim ImportEditMyRecipes As Boolean
        Dim ImportEditImportedRecipes As Boolean
        Dim ImportEditImportedAndEditRecipes As Boolean

        Dim ImportVerifingRecipes As Boolean
        Dim ImportRating As Boolean

        Dim ShowAllRecipes As Boolean
        Dim OriginalSysDate As String

        Dim PicturesPath As String

        Dim FirstRun As Boolean
        Dim TranslatedRecipes As Boolean
        Dim TranslatedLanguage As String
        Dim TranslatedLanguageID As Integer
        Dim LastErorText As String
        Dim ImportEditNutrition As Boolean

        Dim IsUpdateRecipeActive As Boolean

#Region "Importy"
 
#End Region

    End Structure

#End Region

    ''' <summary>
    ''' Shared by every routine in this module; ClearDirectory, mCopyRecipePackFromParam and
    ''' mAutoImport all build paths from App.PathApplicationData.
    ''' </summary>
    Public App As SetingsEK
    Public ErrorLog_ImportECF As String
    Public Update_AccessDB As Boolean
    Public CloseSplash As Boolean
    Public NoShowSelectInformation As Boolean

    Public mGlobCount As Long
    Public mEndLabel As Label
    Public mEndLabelText As String
    Public mEndLabelText1 As String
    Public mBackbroundLabelText As String
    Public mBackbroundLabel2Text As String
    Public mBackbroundLabel As Label
    Public mBackbroundLabel2 As Label
    Public mBackbroundValue1 As Integer
    Public mBackbroundValue2 As Integer
    Public mBackbroundValue3 As String
    Public mBackbroundValue4 As String
    Public mEndProgresBar As ProgressBar
    Public mLastOmezeni As String

    Public cmd As OleDb.OleDbCommand
    Public CheckedUpdates As Boolean

    Public NoAutoChange As Boolean
    Public NoAutoChangePreview As Boolean

    Public ConnString As String
    Public ConnString2 As String
    Public MyOmezeni As String
    Public PreviewHtmlID As String
    Public CashRecipe As Recipe
    Public TmpDataRecipe As Recipe

    Public CashMenu As RecMenuAvanced
    Public ConvertCashRecipe As Boolean
    Public CashRecipeImportHtml As Recipe
    Public CashShoppingList As ShoppingList
    Public CashCallendarRecipes As CallendarRecipes


    Public StartTime As DateTime
    ''' <summary>
    ''' Paths of .ecf files given on the command line; Inicializace and RunWithParam fill it and
    ''' mCopyRecipePackFromParam reads it, looping up to UBound.
    ''' </summary>
    Public RecipePackParam() As String

    Public mLastParameterLoadMainGrid As LastParameter
    Public G_ShowImportPanel As Boolean
    Public Const DefaultGridWidthCollums As Integer = 80


#Region "Detailni nacitani jednoho receptu"

    Public mIngredients() As Ingredients
#End Region


#Region "Web adresy"
    Public Const EKEmailAddress As String = "info@kitchenapp.example"
    Public Const ErrorEmailAddress As String = "err@kitchenapp.example"
    Public Const WWWAddressEK As String = "http://www.kitchenapp.example"
    Public Const WWWAddressECB As String = "http://www.kitchenapp.example"
    Public Const WWWAddressDonation As String = "http://www.kitchenapp.example/donate"
    Public Const WWWAddressGAnalytics As String = "http://www.kitchenapp.example/ecb_apl_analytics.php"
    Public Const WWWAddressUploadXMLRecipe As String = "http://www.kitchenapp.example/ecb_apl_uploadxmlrecipe.php"
    Public Const WWWAddressECBNice As String = "www.kitchenapp.example"
#End Region

#Region "Files on server"
    Public Const FileWithNewVersion As String = "ecb_898522RWUF12ver.php?id=APP_ID_PLACEHOLDER"
    Public Const FileWithInfoPanel As String = "ecb_infopanel.php?id=APP_ID_PLACEHOLDER"
    Public Const FileWithSendRating As String = "ecb_818d11eTxF72rat.php?id=APP_ID_PLACEHOLDER"
    Public Const FileWithCheckCountDiscussion As String = "ecb_1234jeeSxL22checkdis.php?id=APP_ID_PLACEHOLDER"
    Public Const FileWithShowDiscussion As String = "ecb_71341eTSaLoWselectdis.php?id=APP_ID_PLACEHOLDER"
    Public Const FileWithRecipesPacks As String = "ek_815D3WN9F0Q.php"
    Public Const FileWithEShop As String = "ecb_871390FxZk62buy.php"
    Public Const FileWithSubscriptionInfo As String = "ecb_subscriptioninfo.php"
   
#End Region

#Region "Cash"
    Public CashRecipeDataTable As DataTable
    Public CashRecipeIngredientsDataTable As DataTable
    Public CashRecipeCategoriesDataTable As DataTable
    Public CashMenuDataTable As DataTable
    Public CashMenuRowDataTable As DataTable
    Public CashMenuCategoriesDataTable As DataTable
#End Region

#Region "GenRecPack"
    Public GenRecPack_CountRecipe As Integer
    Public GenRecPack_CountNutrition As Integer
#End Region

    Public StartPage As TabPage
    ''' <summary>
    ''' Declared with upper bound 0, so it starts as a one-element array.
    ''' </summary>
    Public SelectedIds(0) As String

    Public mEnableForm As Boolean = False

    ''' <summary>
    ''' Tallies of import outcomes for recipes, menus and nutrition; they start at zero and, as
    ''' module-level fields, keep their values for as long as the process runs.
    ''' </summary>
    Public mpErrorRecipes As Integer = 0
    Public mpOkRecipes As Integer = 0
    Public mpChangeRecipes As Integer = 0
    Public mpNoChangeRecipes As Integer = 0
    Public mpErrorPasswordRecipes As Integer = 0
    Public mpErrorNoAccessPackRecipes As Integer = 0
    Public mpErrorPackRecipe As Integer = 0
    Public mpDuplicityRecipes As Integer = 0
    Public mpDuplicityPack As Integer = 0

    Public mpOkMenu As Integer = 0
    Public mpChangeMenu As Integer = 0
    Public mpNoChangeMenu As Integer = 0
    Public mpDuplicityMenu As Integer = 0

    Public mDeleteRecipePack As Integer = 0

    Public mpImportedNutrition As Integer = 0
    Public mpChangeNutrition As Integer = 0
    Public mpImportedTip As Integer = 0

    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds three flags, indexes 0 to 2.
    ''' </summary>
    Public mBackPicture(2) As Boolean

    ''' <summary>
    ''' Each of these two holds 11 strings (indexes 0 to 10), while PreviewHtml(9) holds 10 (0 to
    ''' 9).
    ''' </summary>
    Public OtherTemplatePreviewHtml(10) As String
    Public TemplatePreviewHtml(10) As String
    Public PreviewHtml(9) As String

    Public UpdateMode As Boolean = False

    Public MyBodyCount As Integer = 0
    Public MyConvertRecipe As Boolean = False
#Region "Language"
    Public LngTmp As New Dictionary(Of String, String)
    Public LngTmp2 As New Dictionary(Of String, String)
    Public LngTmp3 As New Dictionary(Of String, String)
#End Region

    ''' <summary>
    ''' Two elements each, indexes 0 and 1.
    ''' </summary>
    Public CashLanguage(1) As String
    Public NoChangeGlobalText As Boolean = False

#Region "InfoPanel"
    Public InfoPanelBody(1) As String
    Public LastSelect(1) As String
#End Region


    ''' <summary>
    ''' Windows-1250 matches the charset declared in the page that ShowVideo builds.
    ''' </summary>
    Public EncodeWin As Text.Encoding = System.Text.Encoding.GetEncoding("windows-1250")
    Public EncodeUTF8 As Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")

#Region "Optimalizace nactini recepru"
    Public CashRecipes As New Dictionary(Of String, Recipe)
#End Region

    Public dt As New DataTable

#Region "Zmena systemu"
    Public SumCountRecipesInPacks As String = "0"
    Public CZKPrice As String = "0"
    Public EURPrice As String = "0"
#End Region
    Public mTimeDebugStart() As DateTime
    Public RezimKucharky As Integer
    Public KucharkaNotReady As Boolean


    Public mGridRowIndex As Integer

#Region "Menu"
  
#End Region

    ''' <summary>
    ''' Scans the command line again for .ecf paths and copies them into NewRecipes, like the first
    ''' part of Inicializace. The first argument returned by GetCommandLineArgs is the program's own
    ''' path, which ends in ".exe" and is not picked. For example, "D:\dl\Pack.ECF" gives Right =
    ''' ".ECF", LCase = ".ecf", so it is stored at index 0.
    ''' </summary>
    Public Sub RunWithParam()
        Dim i As Integer = 0
        Dim mItem As String

        For Each mItem In Environment.GetCommandLineArgs()
            If LCase(Right(mItem, 4)) = ".ecf" Then
                ' ReDim Preserve grows the array by one per match and keeps the entries before it;
                ' because i starts at 0, the matches overwrite RecipePackParam from the start.
                ReDim Preserve RecipePackParam(i)
                RecipePackParam(i) = mItem
                i = i + 1
            End If
        Next

        mCopyRecipePackFromParam()
    End Sub

    ''' <summary>
    ''' Returns False only when PripojeniTabulky fails; all other steps run regardless of their
    ''' outcome. The steps run in order: arguments, pack copy, language, picture path, folders,
    ''' table connection, then the online check.
    ''' </summary>
    Public Function Inicializace() As Boolean
        Dim ReturnBool As Boolean = True
        Dim i As Integer = 0
        Dim Item As String

        ' One empty element makes UBound 0 even when no .ecf argument is present;
        ' mCopyRecipePackFromParam skips that blank entry through its Trim check.
        ReDim RecipePackParam(0)

        For Each Item In Environment.GetCommandLineArgs()
            If LCase(Right(Item, 4)) = ".ecf" Then
                ReDim Preserve RecipePackParam(i)
                RecipePackParam(i) = Item
                i = i + 1
            ElseIf LCase(Item) = "/u" Then
                UpdateMode = True
            End If
        Next

        mCopyRecipePackFromParam()

        ' If no language is stored yet, english is chosen when english.lng exists under
        ' App.Path\Language, otherwise czech. The choice is written back, so this fallback runs
        ' only until a value is stored.
        App.Language = GetRegistryValue("Language", "")
        If App.Language = "" Then
            If System.IO.File.Exists(App.Path & "\Language\english.lng") Then
                App.Language = "english"
            Else
                App.Language = "czech"
            End If
            SetRegistryValue("Language", App.Language)
        End If
        ' Admin mode keeps pictures under the program folder; otherwise they go under the per-user
        ' data folder, and that folder is among those created below.
        App.EKAdmin = mCBool(GetRegistryValue("ECAdmin", ""))
        If App.EKAdmin Then
            App.PicturesPath = App.Path & "\NK_Pictures"
        Else
            App.PicturesPath = App.PathApplicationData & "\Data\Pictures"
        End If

        If App.Language = "" Then
            App.Language = "czech"
        End If
        ' The language has to be initialised before any Lng text is used and before the folder
        ' list below, because several template folders are named after App.Language.
        GlobalProcedurs.InitializeLanguage(App.Language, 0)


        ' Each parent folder is listed before its children, and each per-language subfolder uses
        ' App.Language, so a change of language produces a new set of template folders.
        CreateAdresar(App.PathApplicationData & "\Data")
        CreateAdresar(App.PathApplicationData & "\Data\Backup")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures\Main")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures\Author")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures\Ingredient")
        CreateAdresar(App.PathApplicationData & "\NewRecipes")
        CreateAdresar(App.PathApplicationData & "\SendRecipes")
        CreateAdresar(App.PathApplicationData & "\Temp")
        CreateAdresar(App.PathApplicationData & "\Temp\~1")
        CreateAdresar(App.PathApplicationData & "\Temp\~2")
        CreateAdresar(App.PathApplicationData & "\Temp\~3")
        CreateAdresar(App.PathApplicationData & "\Templates")
        CreateAdresar(App.PathApplicationData & "\Templates\Master")
        CreateAdresar(App.PathApplicationData & "\Templates\Master\" & App.Language)
        CreateAdresar(App.PathApplicationData & "\Templates\Preview")
        CreateAdresar(App.PathApplicationData & "\Templates\Preview\" & App.Language)
        CreateAdresar(App.PathApplicationData & "\Templates\PrintCallendar")
        CreateAdresar(App.PathApplicationData & "\Templates\PrintCallendar\" & App.Language)
        CreateAdresar(App.PathApplicationData & "\Templates\PrintRecipe")
        CreateAdresar(App.PathApplicationData & "\Templates\PrintRecipe\" & App.Language)
        CreateAdresar(App.PathApplicationData & "\Templates\PrintShoppingList")
        CreateAdresar(App.PathApplicationData & "\Templates\PrintShoppingList\" & App.Language)
        ValidateAccess(True)

        ' A failed table connection makes Inicializace return False and sets RezimKucharky to 9.
        ' Because the online check below runs only when RezimKucharky is 0, that check is then
        ' skipped.
        If PripojeniTabulky() = False Then
            ReturnBool = False
            RezimKucharky = 9
        End If

        If RezimKucharky = 0 Then
            App.OnlineRunning = IsConnectNet()
        End If

        Return ReturnBool
    End Function

    ''' <summary>
    ''' Empties a folder. Under On Error Resume Next, every failing statement is skipped and the
    ''' next one runs. The recursive Delete normally removes the whole tree, and the folder is then
    ''' recreated empty. If that Delete left the folder in place, the Else branch works only on
    ''' subfolders: it deletes the files two levels deep and then the folders, and leaves files
    ''' directly in the root folder as they are.
    ''' </summary>
    Public Sub ClearDirectory(ByVal mPathDirectory As String)
        On Error Resume Next

        'Ověř jestli poslední znak je lomítka, pokud ne, přidej ho
        If Right(mPathDirectory, 1) <> "\" Then mPathDirectory &= "\"

        System.IO.Directory.Delete(mPathDirectory, True)

        If Not System.IO.Directory.Exists(mPathDirectory) Then
            CreateAdresar(mPathDirectory)
        Else
            Dim DirList() As String
            Dim DirListInDir() As String
            Dim mDir As Integer

            DirList = System.IO.Directory.GetDirectories(mPathDirectory)
            For mDir = 0 To UBound(DirList)
                ' Subfolders for which mFileSuck returns ".svn" are left entirely in place.
                If mFileSuck(DirList(mDir)) <> ".svn" Then
                    ' Kill raises an error when the wildcard matches no file; here that error is
                    ' ignored and the loop goes on.
                    Kill(DirList(mDir) & "\*.*")
                    'Ulož podadresáře
                    DirListInDir = System.IO.Directory.GetDirectories(DirList(mDir))
                    Dim mDir2 As Integer
                    For mDir2 = 0 To UBound(DirListInDir)
                        Kill(DirListInDir(mDir2) & "\*.*")
                        ' A non-recursive Delete fails while the folder still has content, such as
                        ' a third level of folders; the error is ignored, and the Delete of the
                        ' parent on the later line then fails quietly as well.
                        System.IO.Directory.Delete(DirListInDir(mDir2))
                    Next
                    System.IO.Directory.Delete(DirList(mDir))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' ClearDirectory recreates the folder empty, so the recursive Delete afterwards removes it for
    ''' good. Any exception is swallowed, so callers get no sign of failure.
    ''' </summary>
    Public Sub DeleteDirectory(ByVal mPath As String)
        Try
            If System.IO.Directory.Exists(mPath) Then
                ClearDirectory(mPath)
                System.IO.Directory.Delete(mPath, True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies each non-blank pack path into NewRecipes, but never onto itself and never over an
    ''' existing file of the same name. A pack that is already present is therefore kept, and
    ''' File.Copy, which does not overwrite, is never asked to overwrite.
    ''' </summary>
    Public Sub mCopyRecipePackFromParam()
        Dim mI As Integer
        For mI = 0 To UBound(RecipePackParam)
            If Trim(RecipePackParam(mI)) <> "" Then
                ' The NewRecipes path with a trailing backslash is compared with what
                ' RemoveLastSeparator returns for the path and its mFileSuck part; a pack already
                ' in NewRecipes is skipped.
                If App.PathApplicationData & "\NewRecipes\" <> RemoveLastSeparator(RecipePackParam(mI), mFileSuck(RecipePackParam(mI))) Then
                    If System.IO.File.Exists(RecipePackParam(mI)) And Not System.IO.File.Exists(App.PathApplicationData & "\NewRecipes\" & mFileSuck(RecipePackParam(mI))) Then
                        CreateAdresar(App.PathApplicationData & "\NewRecipes")
                        System.IO.File.Copy(RecipePackParam(mI), App.PathApplicationData & "\NewRecipes\" & mFileSuck(RecipePackParam(mI)))
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Offers to import every .ecf file found in NewRecipes. GetFiles returns an empty array when
    ''' there are none, so UBound is -1 and nothing is shown. Answering Yes resets rActualNet on all
    ''' recipes, clears Temp\~2 and opens the import dialog modally. Answering No leads to a second
    ''' question: No to that deletes every listed pack, and Yes leaves the packs in place.
    ''' </summary>
    Public Sub mAutoImport()
        Dim RecipePacks() As String
        RecipePacks = System.IO.Directory.GetFiles(App.PathApplicationData & "\NewRecipes", "*.ecf")

        If UBound(RecipePacks) > -1 Then
            ' The splash is closed before the first message box is shown.
            mCloseSplash()
            If MsgBox(Lng("IMR00142") & "." & vbNewLine & Lng("IMR00144") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.Yes Then
                ' Set before the import dialog opens, so the flag is already in place while the
                ' dialog runs.
                NoChangeGlobalText = True
                ExecuteSQL("UPDATE Recipe SET rActualNet = 0", False)
                ClearDirectory(App.PathApplicationData & "\Temp\~2")
                With FImportPackageRecipes
                    .FImportFromDirectory.Checked = True
                    .IsExternalRuning.Checked = True
                    .ShowDialog()
                End With
            Else
                If MsgBox(Lng("IMR00143") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.No Then
                    Dim mI As Integer
                    For mI = 0 To UBound(RecipePacks)
                        If System.IO.File.Exists(RecipePacks(mI)) Then
                            System.IO.File.Delete(RecipePacks(mI))
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a calendar reminder when an entry falls between today and today plus eRemindCallendar
    ''' days; that setting defaults to "0", which means today only.
    ''' </summary>
    Public Sub CallendarTry()
        Dim mRecipesDate As String = ""

        ' DateAdd with the setting's integer value gives the end of the window; for example, 3
        ' gives now plus three days.
        Dim DatumTo As Date = DateAdd(DateInterval.Day, CInt(NactiNastaveni("eRemindCallendar", "0")), Now)


        ' Both bounds are strict, so each is widened by one. With today encoded as N and the end
        ' as M, the condition is rDate > N-1 and rDate < M+1, which includes rows equal to N or M.
        ' An empty result means no entry, and nothing is added.
        Dim mText As String = Firebird.SelectSQL("SELECT rID FROM Callendar WHERE rDate > " & eDateToInteger(Now) - 1 & " AND rDate < " & eDateToInteger(DatumTo) + 1 & " ORDER BY rDate ASC")

        If mText <> "" Then

            ' A second query reads rDate for the found rID and turns it back into text; an empty
            ' text adds nothing.
            mRecipesDate = eIntegerToDate(mCInt(Firebird.SelectSQL("SELECT rDate FROM Callendar WHERE rID = " & mText)))
            If mRecipesDate <> "" Then
                ' Grows MainInfo by one and fills the new last element; ReDim Preserve on UBound+1
                ' needs MainInfo to be dimensioned already.
                Dim mIndexPanel As Integer = UBound(MainInfo) + 1
                ReDim Preserve MainInfo(mIndexPanel)
                With MainInfo(mIndexPanel)
                    .mText = mRecipesDate & " - " & Lng("INF00008") & " - <a href=""elbeviosite:OpenCallendar"">" & Lng("INF00009") & "</a>"
                End With
                ' Type 2 is set on the new panel entry whose text holds the date, the localized
                ' note and a link.
                MainInfo(mIndexPanel).mType = 2
            End If

        Else
        End If
    End Sub

    ''' <summary>
    ''' Wraps the video HTML fragment in a minimal HTML 4.01 page with zero top and left margins and
    ''' a Windows-1250 charset, and assigns it to DocumentText. A blank or whitespace-only fragment
    ''' navigates to about:blank instead, which clears any earlier content.
    ''' </summary>
    Public Sub ShowVideo(ByVal mWebBrowser As WebBrowser, ByVal mHtmlVideo As String)
        If Trim(mHtmlVideo) <> "" Then
            Dim mHtmlMaster As String = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">" & vbNewLine & _
                    "<html>" & _
                    "<head>" & vbNewLine & _
                    "<meta http-equiv=""content-type"" content=""text/html; charset=windows-1250"">" & vbNewLine & _
                    "<title></title>" & _
                    "</head>" & _
                    "<body topmargin=""0"" leftmargin=""0"">"



            mHtmlMaster &= vbNewLine & mHtmlVideo & vbNewLine

            mHtmlMaster &= "</body>" & _
                    "</html>"

            mWebBrowser.DocumentText = mHtmlMaster
        Else
            mWebBrowser.Navigate("about:blank")
        End If
    End Sub

    Public Sub mSleep(ByVal mWait As Integer)

    End Sub

End Module
