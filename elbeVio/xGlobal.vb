''' <summary>
''' Loads and saves the program's global settings and holds small helpers shared by the forms.
''' Startup runs in three steps: LoadParameters1 must run before the main window exists and handles
''' command-line files, the connection check and the working folders; LoadParameters0 then restores
''' FMain's geometry from the registry; LoadParameters2 reads database settings into App.
''' SetParameters writes widths, sort order, window geometry and last searches back, but only when
''' App.AppReady is set and no database update is running. The remaining routines fill grids, time
''' spinners, tag lists and the tree image list, open the recipe and menu editors, and upload files.
''' </summary>
Module xGlobal
    Public Structure mInfoPanelText 'Pro chybové hlášky
        Dim mText As String
        Dim mType As Integer 'vychozí text =0, info = 1, chyba=2
    End Structure
    Public Structure mSplitTemplate
        Dim tHeader As String
        Dim tMenuHeader As String
        Dim tBody As String
        Dim tMenuFooter As String
        Dim tFooter As String
    End Structure
    ''' <summary>
    ''' One grid column: its caption, the database field it shows and its width. SetParameters saves
    ''' the widths of both column arrays as '|'-joined text.
    ''' </summary>
    Public Structure mGridCollumn
        Dim mText As String
        Dim mDbName As String
        Dim mWidth As Double
    End Structure
    ''' <summary>
    ''' Message list for the info panel; each entry carries the 0/1/2 type code described in
    ''' mInfoPanelText.
    ''' </summary>
    Public MainInfo() As mInfoPanelText
    Public WidthDownloadPanel As Integer
    ''' <summary>
    ''' Column definitions for the recipe grid and the menu grid. SetParameters skips either array
    ''' while it is still Nothing.
    ''' </summary>
    Public GridRecipeCollumn() As mGridCollumn
    Public GridMenuCollumn() As mGridCollumn

    Sub LoadParameters0() 'Zobrazením hlavního okna je možné načítat další parametry
        'Load settings
        App.Work = mCBool(GetRegistryValue("Work", "0"))

        With FMain
            If App.Work = True Then
                .ToolStrip_Logo.Visible = False
            End If

            ' Each registry value falls back to the literal default when the key is missing, so a
            ' first run opens an 800x600 window at 0,0.
            .Width = mCInt(GetRegistryValue("WindowWidth", "800"))
            .Height = mCInt(GetRegistryValue("WindowHeight", "600"))
            .Top = mCInt(GetRegistryValue("WindowTop", "0"))
            .Left = mCInt(GetRegistryValue("WindowLeft", "0"))
            ' Under Mono a CenterScreen form is centred after Load, over the position set here.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then .StartPosition = FormStartPosition.Manual

            ' The integer is applied as a FormWindowState (0 = Normal). SetParameters never stores
            ' Minimized, so the window never reopens minimized.
            .WindowState = mCInt(GetRegistryValue("WindowState", "0"))
        End With

    End Sub
    Sub LoadParameters1() 'Je nutné načítat před vytvořením hlavního okna

        Dim mCount As Integer = 0
        Dim mParm As String
        Dim mI As Integer

        ' Starts with a one-element array so later code can use index 0 even when no .ecf file was
        ' passed.
        ReDim RecipePackParam(0)
        ' Save command-line arguments into an array.
        Dim args() As String = System.Environment.GetCommandLineArgs()

        ' Element 0 of GetCommandLineArgs is the program itself. Every argument ending in ".ecf"
        ' in any letter case is collected in order, so two such files give RecipePackParam(0) and
        ' (1).
        For mI = 0 To args.Length - 1
            mParm = args(mI)
            If LCase(Microsoft.VisualBasic.Right(mParm, 4)) = ".ecf" Then
                ReDim Preserve RecipePackParam(mCount)
                RecipePackParam(mCount) = mParm
                mCount += 1
            ElseIf LCase(mParm) = "/u" Then ' Forced for upload to clousure systém (/u)
                UpdateMode = True
            End If
        Next

        'Načtení nabídek - za jeden měsíc
        App.OriginalSysDate = Format(Now, "yyyyMM")

        ' The result is stored in App.OnlineRunning before the recipe packs from the command line
        ' are processed.
        App.OnlineRunning = IsConnectNet()

        mCopyRecipePackFromParam()

        'vytvoření pracovních adresářů (pokud neexistují)
        CreateAdresar(App.PathApplicationData & "\Data")
        CreateAdresar(App.PathApplicationData & "\Data\Backup")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures\Main")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures\Author")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures\Ingredient")
        CreateAdresar(App.PathApplicationData & "\Data\Pictures\Procedure")
        CreateAdresar(App.PathApplicationData & "\NewRecipes")
        CreateAdresar(App.PathApplicationData & "\SendRecipes")
        CreateAdresar(App.PathApplicationData & "\Temp")
        CreateAdresar(App.PathApplicationData & "\Temp\~1")
        CreateAdresar(App.PathApplicationData & "\Temp\~2")
        CreateAdresar(App.PathApplicationData & "\Temp\~3")
        CreateAdresar(App.PathApplicationData & "\Templates")
        CreateAdresar(App.PathApplicationData & "\Templates\" & App.Language)
        CreateAdresar(App.PathApplicationData & "\Templates\Export")
        CreateAdresar(App.PathApplicationData & "\Templates\Export\" & App.Language)
        CreateAdresar(App.PathApplicationData & "\Templates\ExportMenu")
        CreateAdresar(App.PathApplicationData & "\Templates\ExportMenu\" & App.Language)

        ValidateAccess(True) ' Zajisteni pristupu pokud je aplikace zamcena

    End Sub
    Sub LoadParameters2()
        Try
            Dim vAktivaceOd As String
            Dim vAktivaceDo As String
            Dim vDatumDo As String

            ' A settings query returning the text "ERROR" means the database cannot be used, so
            ' the user is told and the application closes.
            Dim mResult As String = Firebird.SelectSQL("SELECT COUNT(*) FROM Settings")
            If mResult = "ERROR" Then
                MsgBox(Lng("ERR00025") & "!" & vbCrLf & Lng("ERR00026") & "." & vbCrLf & Lng("ERR00027") & "." & vbCrLf & vbCrLf & Lng("ERR00028"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Lng("ERR00011"))
                Application.ExitThread()
                Application.Exit()
            End If

            'Informace o spuštění aplikace
            mResult = NactiNastaveni("eKucharkaID", "")

            ' A stored ID marks a repeat start. When nothing is stored, or the stored value
            ' decodes to empty, a new ID is built from the MAC address, a number and today's year,
            ' month and day, saved in encoded form, and the run counts as the first.
            If mResult <> "" Then
                App.Ekucharka_ID = mNKDeCode(mResult)
                App.FirstRun = False
            End If

            If mResult = "" Or App.Ekucharka_ID = "" Then
                App.Ekucharka_ID = GetMAC() & GenerCislo() & Year(Now()) & DoplnZnak(Month(Now()), "0", 2) & DoplnZnak(DateAndTime.Day(Now()), "0", 2)
                GlobalProcedurs.UlozNastaveni("eKucharkaID", mNKCode(App.Ekucharka_ID))
                App.FirstRun = True
            End If

            mResult = mNKDeCode(NactiNastaveni("eActivationCode", ""))
            App.EndDemo = False

            ' "-" means free use only, and any stored user name is cleared. Any other decoded
            ' value sets CommercialRun, and a value other than "demo" is rewritten to "demo" with
            ' the registry user name set to match, so the demo date check below always runs in
            ' that branch.
            If mResult = "-" Then 'Není aktivován, pouze free
                App.CommercialRun = False
                If GetRegistryValue("UserName", "") <> "" Then SetRegistryValue("UserName", "")
            Else
                App.CommercialRun = True
                If LCase(mResult) <> "demo" Then 'Je aktivován, ale je aktivován kód
                    mResult = "demo"
                    If GetRegistryValue("UserName", "") <> "demo" Then SetRegistryValue("UserName", "demo")
                End If
                If LCase(mResult) = "demo" Then 'Není aktivován nebo je demo verze
                    ' The start date is stored twice: in the database settings and, separately, in
                    ' the registry. Both hold encoded ddMMyyyy text.
                    vAktivaceOd = mNKDeCode(NactiNastaveni("eStartDate", ""))
                    vAktivaceDo = mNKDeCode(GetRegistryValue("StartDate", ""))

                    ' "-" in the database means no start date yet, so today is used.
                    If vAktivaceOd = "-" Then vAktivaceOd = Format(Now(), "ddMMyyyy")

                    SetRegistryValue("StartDate", mNKCode(Format(Now(), "ddMMyyyy")))
                    GlobalProcedurs.UlozNastaveni("eStartDate", mNKCode(Format(Now(), "ddMMyyyy")))

                    ' Rearranges ddMMyyyy into yyyy-MM-dd so that IsDate and DateValue can read
                    ' it: Right gives the year, Mid(3,2) the month and Left the day.
                    vAktivaceOd = Right(vAktivaceOd, 4) & "-" & Mid(vAktivaceOd, 3, 2) & "-" & Left(vAktivaceOd, 2)

                    If IsDate(vAktivaceOd) = True Then
                        vAktivaceOd = DateValue(vAktivaceOd)
                    End If

                    vAktivaceDo = Right(vAktivaceDo, 4) & "-" & Mid(vAktivaceDo, 3, 2) & "-" & Left(vAktivaceDo, 2)
                    If IsDate(vAktivaceDo) = True Then
                        vAktivaceDo = DateValue(vAktivaceDo)
                    End If

                    ' When both copies are valid dates and the registry copy sorts before the
                    ' database copy, the registry copy wins and is written back to the database.
                    ' This keeps the earlier of the two start dates.
                    If IsDate(vAktivaceDo) = True And IsDate(vAktivaceOd) = True Then
                        If vAktivaceDo < vAktivaceOd Then
                            vAktivaceOd = vAktivaceDo
                            GlobalProcedurs.UlozNastaveni("eStartDate", mNKCode(Format(vAktivaceOd, "ddMMyyyy")))
                        End If
                    End If

                    ' The demo counts as ended when the day difference from now to the start date
                    ' is negative, tested through the leading "-" of its text form.
                    If IsDate(vAktivaceOd) = True Then
                        'Default aktivace je 30 dní demo
                        vDatumDo = DateAdd(DateInterval.Day, 30, CDate(vAktivaceOd))

                        vDatumDo = DateDiff(DateInterval.Day, Now, CDate(vAktivaceOd))

                        If Left(vDatumDo, 1) = "-" Then
                            App.EndDemo = True
                        End If
                    Else
                        ' An unreadable start date resets both stored copies to today and puts the
                        ' user name back to "demo".
                        SetRegistryValue("StartDate", mNKCode(Format(Now(), "ddMMyyyy")))
                        GlobalProcedurs.UlozNastaveni("eStartDate", mNKCode(Format(Now(), "ddMMyyyy")))
                        SetRegistryValue("UserName", "demo")
                    End If
                End If
            End If

            'Získání blokace recepty
            Dim vActivationCodesFrom() As String
            Dim vActivationOriginalSystemDate As Integer = mCInt(App.OriginalSysDate)


            ' Adding and subtracting 1 turns the strict comparisons into inclusive ones: a row
            ' counts when rPeriodFrom <= the current yyyyMM and rPeriodTo >= it, and it is not
            ' blocked. The code treats an empty last element of the result as meaning there is no
            ' such row.
            vActivationCodesFrom = SelectSQLArray("SELECT rPeriodTo FROM Activation WHERE rPeriodFrom < " & (vActivationOriginalSystemDate + 1) & " AND rPeriodTo > " & (vActivationOriginalSystemDate - 1) & " AND rIsBlocked = 0 ORDER BY rPeriodTo ASC")
            If vActivationCodesFrom(UBound(vActivationCodesFrom, 1)) <> "" Then
                App.IsUpdateRecipeActive = True
            Else
                App.IsUpdateRecipeActive = False
            End If

            App.NazevUzivatele = NactiNastaveni("eEKUserName", "")

            ' The stored sort expression goes into SQL ORDER BY clauses, so only the listed column
            ' expressions are kept and anything else falls back to A.RNAME. The secondary list
            ' below leaves out A.RAUTHOR and TB.RTEXT.
            App.DefaultRazeni = UCase(NactiNastaveni("eGridSort", "A.rName"))
            If App.DefaultRazeni = "C.RCATEGORYTEXT" Or App.DefaultRazeni = "A.RNAME" Or App.DefaultRazeni = "A.RTIME" Or App.DefaultRazeni = "TC.RRATINGTEXT" Or App.DefaultRazeni = "TD.RDIFICULTYTEXT" Or App.DefaultRazeni = "A.RAUTHOR" Or App.DefaultRazeni = "TB.RTEXT" Then
            Else
                App.DefaultRazeni = "A.RNAME"
            End If

            App.DefaultRazeni2 = UCase(NactiNastaveni("eGridSort2", "A.rName"))
            If App.DefaultRazeni2 = "C.RCATEGORYTEXT" Or App.DefaultRazeni2 = "A.RNAME" Or App.DefaultRazeni2 = "A.RTIME" Or App.DefaultRazeni2 = "TC.RRATINGTEXT" Or App.DefaultRazeni2 = "TD.RDIFICULTYTEXT" Then
            Else
                App.DefaultRazeni2 = "A.RNAME"
            End If

            App.DefaultRazeniSmer = NactiNastaveni("eGridSortSide", "ASC")
            App.DefaultRazeniSmer2 = NactiNastaveni("eGridSortSide2", "ASC")

            App.Template = NactiNastaveni("eTemplate", "Orange")

            App.UserFieldDefName1 = NactiNastaveni("eUserFieldDefName1", "")
            App.UserFieldDefName2 = NactiNastaveni("eUserFieldDefName2", "")
            App.UserFieldDefName3 = NactiNastaveni("eUserFieldDefName3", "")
            App.UserFieldDefVisible1 = mCBool(NactiNastaveni("eUserFieldDefVisible1", "0"))
            App.UserFieldDefVisible2 = mCBool(NactiNastaveni("eUserFieldDefVisible2", "0"))
            App.UserFieldDefVisible3 = mCBool(NactiNastaveni("eUserFieldDefVisible3", "0"))

            App.DefaultAuthorName = NactiNastaveni("eDefaultAuthorName", "")
            App.DefaultAuthorPicture = NactiNastaveni("eDefaultAuthorPicture", "")

            ' Uses CInt rather than mCInt, so a non-numeric stored value throws here and is caught
            ' by the handler at the end.
            App.TemplateMasterSize = CInt(NactiNastaveni("eTemplateMasterSize", "2"))

            ' When the chosen template folder is missing under the language folder, only the first
            ' entry of the file list is kept, and the template is rebuilt as "<language>\" plus
            ' mFileSuck of that entry.
            If System.IO.Directory.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template) = False Then
                Dim mArr() As String
                mArr = System.IO.Directory.GetFiles(App.PathApplicationData & "\Templates\" & App.Language)
                ReDim Preserve mArr(0)

                App.Template = App.Language & "\" & mFileSuck(mArr(0))
            End If

            App.EmailAdresa = NactiNastaveni("eEmailAddress", "")

            'Přidáno do verze 4.2
            App.ImportEditMyRecipes = mCBool(NactiNastaveni("eImportEditMyRecipes", "0")) 'Pokud není nastaveno, tak se neupravuje
            App.ImportEditImportedRecipes = mCBool(NactiNastaveni("eImportEditImportedRecipes", "1")) 'Pokud není nastaveno, tak se upravuje
            App.ImportEditImportedAndEditRecipes = mCBool(NactiNastaveni("eImportEditImportedAndEditRecipes", "1")) 'Pokud není nastaveno, tak se upravuje
            App.ImportRating = mCBool(NactiNastaveni("eImportFavorites", "0")) 'Pokud není nastaveno, tak se neimportuje
            App.ImportEditNutrition = mCBool(NactiNastaveni("eImportEditNutrition", "1")) 'Pokud není nastaveno, tak se upravuje

            'Přidáno do verze 4.3
            App.DefaultWeightUnit = NactiNastaveni("eDefaultWeightUnit", "kg")
            App.DefaultCapacityUnit = NactiNastaveni("eDefaultCapacityUnit", "l")

            App.TranslatedLanguage = NactiNastaveni("eTranslatedLanguage", "")
            App.TranslatedLanguageID = eLanguageToID(App.TranslatedLanguage)
            App.TranslatedRecipes = mCBool(NactiNastaveni("eTranslatedRecipes", "0"))
            App.NovyReceptMaxDni = mCInt(NactiNastaveni("eNewRecipeDays", "10")) 'Kolik dní se jedná nový recept - pokud je vložený před X
            'Klíč pro nastavení v tabulce pro zjištění a jeho aktuální hodnota
            App.DefaultUnit = NactiNastaveni("eDefaultUnit", "")
            App.DefaultLanguage = NactiNastaveni("eDefaultLanguage", "")
            App.DefaultCountry = NactiNastaveni("eDefaultCountry", "0")
            App.UpozornovatDuplicitniRecepty = CBool(NactiNastaveni("eValidateRecipe", "0"))
            App.CheckConnectionInternet = mCInt(NactiNastaveni("eCheckInternetConnection", "0"))
            'Nastavení pro to, jestli se při rozkliknutí ve stromu složek výpíší všechny recepty nebo jen těch prvních 100
            If mCInt(Firebird.SelectSQL("SELECT COUNT(*) FROM Recipe WHERE rIsErrorRecipe = 0")) > 1000 Then
                App.ShowAllRecipes = False
            Else
                App.ShowAllRecipes = True
            End If

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    Sub SetParameters() 'Setting Global Variables
        Dim vString As String
        Dim mI As Integer

        ' Saves only once the app is fully up and no database update is running, so settings are
        ' not written over a half-loaded state.
        If App.AppReady = True And App.AppDBRunUpdate = 0 Then
            vString = ""
            If GridRecipeCollumn Is Nothing = False Then
                ' Joins the widths with "|" after each one, for example 120 and 80 give "120|80|",
                ' and RemoveLastSeparator is applied before storing.
                For mI = 0 To UBound(GridRecipeCollumn)
                    vString = vString & GridRecipeCollumn(mI).mWidth & "|"
                Next
                UlozNastaveni("eWidthCells", RemoveLastSeparator(vString, "|"))
            End If
            vString = ""
            If GridMenuCollumn Is Nothing = False Then
                For mI = 0 To UBound(GridMenuCollumn)
                    vString = vString & GridMenuCollumn(mI).mWidth & "|"
                Next
                UlozNastaveni("eWidthMenuCells", RemoveLastSeparator(vString, "|"))
            End If

            GlobalProcedurs.UlozNastaveni("eGridSort", App.DefaultRazeni)
            GlobalProcedurs.UlozNastaveni("eGridSortSide", App.DefaultRazeniSmer)
            GlobalProcedurs.UlozNastaveni("eGridSort2", App.DefaultRazeni2)
            GlobalProcedurs.UlozNastaveni("eGridSortSide2", App.DefaultRazeniSmer2)
            GlobalProcedurs.UlozNastaveni("eDefaultUnit", App.DefaultUnit)
            GlobalProcedurs.UlozNastaveni("eDefaultLanguage", App.DefaultLanguage)
            GlobalProcedurs.UlozNastaveni("eDefaultCountry", App.DefaultCountry)
            GlobalProcedurs.UlozNastaveni("eDefaultWeightUnit", App.DefaultWeightUnit)
            GlobalProcedurs.UlozNastaveni("eDefaultCapacityUnit", App.DefaultCapacityUnit)
            GlobalProcedurs.UlozNastaveni("eTemplateMasterSize", App.TemplateMasterSize)
            'Systém ulož resolution
            If FMain.WindowState <> FormWindowState.Minimized Then SetRegistryValue("WindowState", FMain.WindowState)

            ' When the window is maximized or minimized its bounds are not the normal ones, so the
            ' normal bounds are kept from the last normal save.
            If FMain.WindowState = FormWindowState.Normal Then
                SetRegistryValue("WindowWidth", FMain.Width)
                SetRegistryValue("WindowHeight", FMain.Height)
                SetRegistryValue("WindowLeft", FMain.Left)
                SetRegistryValue("WindowTop", FMain.Top)
            End If
            If FMain.WindowState <> FormWindowState.Minimized Then SetRegistryValue("WindowState", FMain.WindowState)

            ' Splitter positions of the five split containers are kept in the registry under
            ' SplitWidth1 to SplitWidth5.
            SetRegistryValue("SplitWidth1", FMain.SplitContainer1.SplitterDistance)
            SetRegistryValue("SplitWidth2", FMain.SplitContainer2.SplitterDistance)
            SetRegistryValue("SplitWidth3", FMain.SplitContainer3.SplitterDistance)
            SetRegistryValue("SplitWidth4", FMain.SplitContainer4.SplitterDistance)
            SetRegistryValue("SplitWidth5", FMain.SplitContainer5.SplitterDistance)

            'Uložení jesnoho konkrétního hledání do tažítka
            If LastSelect(0) <> "" Then
                If SelectSQL("SELECT COUNT(*) FROM USERQUERY WHERE RID=0") = "0" Then
                    ExecuteSQL("INSERT INTO USERQUERY (RID, RORDER, RHIDDEN, RNAME, RSELECT, RPICTURE) VALUES (0, 0, 0, " & SaveField(Lng("STP00005"), 0) & ", " & SaveField(LastSelect(0), 0) & ", 'default.png')", False)
                Else
                    ExecuteSQL("UPDATE USERQUERY SET RSELECT=" & SaveField(LastSelect(0), 0) & " WHERE RID=0", False)
                End If
                ExecuteSQL("UPDATE SETTINGSEXTENDED SET RSELECT=" & SaveField(LastSelect(0), 0) & " WHERE RNAME='eLastConstraints'", False)
            End If
            If LastSelect(1) <> "" Then ExecuteSQL("UPDATE SETTINGSEXTENDED SET RSELECT=" & SaveField(LastSelect(1), 0) & " WHERE RNAME='eLastConstraints2'", False)

            ' The eLastWww row is created when missing so that the UPDATE that follows always has
            ' a row to change. The SQL connection is closed once this last write is done.
            If FMain.FButtonWww_Address.Text <> "" Then 'Save last WWW Browser page
                If SelectSQL("SELECT count(*) FROM SETTINGSEXTENDED WHERE RNAME = 'eLastWww'") = "0" Then
                    ExecuteSQL("INSERT INTO SETTINGSEXTENDED (RNAME) VALUES ('eLastWww')", False)
                End If
                ExecuteSQL("UPDATE SETTINGSEXTENDED SET rSelect = " & SaveField(FMain.FButtonWww_Address.Text, 0) & " WHERE RNAME = 'eLastWww'", False)
                Firebird.CloseSQLConnection()
                If Err.Number <> 0 Then ShowError(Lng("ERR00005"), "ERGP00042", "", "", "")
            Else
                If App.AppDBRunUpdate <> 0 Then
                    Firebird.CloseSQLConnection()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Colours one grid row from the Boolean in column 1 of that row: RGB 228,228,246 when True,
    ''' white otherwise.
    ''' </summary>
    Sub mGridColorSelect_(ByVal mIndexGrid As Integer, ByVal mGrid As DataGridView)
        If mGrid.Item(1, mIndexGrid).Value = True Then
            mGrid.Rows(mIndexGrid).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(246, Byte), Integer))
        Else
            mGrid.Rows(mIndexGrid).DefaultCellStyle.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Splits a number of minutes into hours and minutes on two spinners. The hours are cut at the
    ''' decimal separator, either "," or "." depending on the culture, so 135 gives 2.25, then 2
    ''' hours and 135 - 120 = 15 minutes. Zero or a negative value shows 0:00.
    ''' </summary>
    Sub GF_LoadTime(ByVal mHourObject As NumericUpDown, ByVal mMinObject As NumericUpDown, ByVal mValue As Integer)
        Dim vHours As Double

        If mValue > 0 Then
            vHours = mValue / 60
            ' InStr > 1 needs at least one digit before the separator. 30 minutes gives "0.5", the
            ' separator is at position 2, and the hours become 0.
            If InStr(vHours, ",") > 1 Then
                vHours = Left(vHours, InStr(vHours, ",") - 1)
            ElseIf InStr(vHours, ".") > 1 Then
                vHours = Left(vHours, InStr(vHours, ".") - 1)
            End If
            mHourObject.Value = vHours
            mMinObject.Value = mValue - (vHours * 60)
        Else
            mHourObject.Value = 0
            mMinObject.Value = 0
        End If

    End Sub
    ''' <summary>
    ''' Same split as GF_LoadTime, but it returns the hours and minutes through ByRef strings
    ''' instead of filling spinners. For example 90 gives "1" and "30".
    ''' </summary>
    Sub GF_ConvertTime(ByRef mHour As String, ByRef mMin As String, ByVal mValue As Integer)
        Dim vHours As Double

        If mValue > 0 Then
            vHours = mValue / 60
            If InStr(vHours, ",") > 1 Then
                vHours = Left(vHours, InStr(vHours, ",") - 1)
            ElseIf InStr(vHours, ".") > 1 Then
                vHours = Left(vHours, InStr(vHours, ".") - 1)
            End If
            mHour = vHours
            mMin = mValue - (vHours * 60)
        Else
            mHour = 0
            mMin = 0
        End If

    End Sub
    ''' <summary>
    ''' Fills the list box with the tag texts of one recipe or menu and leaves out blank entries,
    ''' including any empty element GetTags may return.
    ''' </summary>
    Sub LoadTags(ByVal mListBox As ListBox, ByVal mIDs As String, ByVal mIsMenu As Boolean)
        Dim vArray() As String
        Dim mI As Integer

        mListBox.Items.Clear()
        vArray = GetTags(mIDs, mIsMenu)
        For mI = 0 To UBound(vArray)
            If Trim(vArray(mI)) <> "" Then mListBox.Items.Add(vArray(mI))
        Next
    End Sub
    ''' <summary>
    ''' Reads the tags linked through TAGSLINK, where RTYPELINK 0 is a recipe and 1 is a menu,
    ''' sorted by text. mGetField is put into the SELECT list as written, while single quotes in the
    ''' ID are doubled. When links are asked for, each non-empty tag is wrapped in an anchor whose
    ''' elbeviosite: target carries a WHERE clause selecting all items that share that tag's RID.
    ''' </summary>
    Function GetTags(ByVal mIDRecMen As String, Optional ByVal mIsMenu As Boolean = False, Optional ByVal mGetField As String = "A.rText", Optional ByVal mGenerateLink As Boolean = False) As String()
        Dim vBegin As String = ""
        Dim mTyp As Integer ' 0 = recept / 1 = Menu
        Dim vEnd As String = ""
        Dim mId As String = ""

        Dim mTags(0) As String
        Dim mI As Integer

        If mIsMenu = True Then
            mTyp = 1
        Else
            mTyp = 0
        End If
        mTags = SelectSQLArray("SELECT " & mGetField & " FROM TAGS A LEFT JOIN TAGSLINK L ON A.RID = L.RTAG_ID WHERE L.RLINK_ID = '" & Replace(mIDRecMen, "'", "''") & "' AND L.RTYPELINK = " & mTyp & " ORDER BY A.rText")

        If mGenerateLink = True Then
            For mI = 0 To UBound(mTags)
                If mTags(mI) <> "" Then
                    ' The tag's RID is looked up again by its text, because the array holds only
                    ' the field named in mGetField.
                    mId = SelectSQL("SELECT RID FROM TAGS WHERE RTEXT = " & SaveField(mTags(mI), 0))
                    If mIsMenu = True Then
                        ' The link carries a ready SQL condition for the elbeviosite: scheme,
                        ' selecting every menu linked to this tag.
                        vBegin = "<a href=" & Chr(34) & "elbeviosite:openmenucondition=WHERE A.rID IN " &
                                                        "(SELECT RLINK_ID FROM TAGSLINK WHERE RTAG_ID = " & SaveField(mId, 1) & " AND RTYPELINK = " & mTyp &
                                                        ") ORDER BY A.RNAME ASC" & Chr(34) & ">"
                    Else
                        ' The recipe link also leaves out error recipes, and it groups by the
                        ' recipe grid's columns so that each recipe appears only once.
                        vBegin = "<a href=" & Chr(34) & "elbeviosite:openrecipecondition=WHERE A.rID IN " &
                                                        "(SELECT RLINK_ID FROM TAGSLINK WHERE RTAG_ID = " & SaveField(mId, 1) & " AND RTYPELINK = " & mTyp &
                                                        ") AND A.rIsErrorRecipe=0 " & " GROUP BY A.RID, A.rCheck, A.rName, A.rTime, A.RRATING, A.RDIFFICULTY, A.rAuthor, A.RISMEDIAINCLUDE ORDER BY A.RNAME ASC" & Chr(34) & ">"
                    End If

                    vEnd = "</a>"
                    mTags(mI) = vBegin & mTags(mI) & vEnd
                End If
            Next
        End If
        Return mTags

    End Function
    ''' <summary>
    ''' Unlike LoadTags, this copies every element as given, blank ones included.
    ''' </summary>
    Sub LoadNewTags(ByVal mListBox As ListBox, ByVal mTags() As String)
        Dim mI As Integer

        mListBox.Items.Clear()
        For mI = 0 To UBound(mTags)
            mListBox.Items.Add(mTags(mI))
        Next
    End Sub
    ''' <summary>
    ''' Fills the combo with all tag texts. The empty first item lets the user pick no tag.
    ''' </summary>
    Sub NactiTagy(ByVal mSeznam As ComboBox)
        Dim mTagy() As String
        Dim mI As Integer

        mSeznam.Items.Clear()

        mTagy = SelectSQLArray("SELECT rText FROM TAGS ORDER BY rText")

        mSeznam.Items.Add("")
        For mI = 0 To UBound(mTagy)
            If Trim(mTagy(mI)) <> "" Then mSeznam.Items.Add(mTagy(mI))
        Next
    End Sub
    ''' <summary>
    ''' Resets CashRecipe.TagList to one element, then joins the non-empty list items with "|" and
    ''' splits the result again. With no items, Split of an empty string returns one empty element,
    ''' not an empty array.
    ''' </summary>
    Function SetTagItem(ByVal mSeznam As ListBox) As String()
        Dim mI As Integer
        Dim mPocet As Integer = 0
        Dim vString As New Text.StringBuilder

        ReDim CashRecipe.TagList(0)

        For mI = 0 To mSeznam.Items.Count - 1
            If mSeznam.Items.Item(mI).ToString <> "" Then
                If mPocet > 0 Then vString.Append("|")
                mPocet += 1

                vString.Append(mSeznam.Items.Item(mI).ToString)
            End If
        Next

        Return Split(vString.ToString, "|")

    End Function

    ''' <summary>
    ''' ImageList indices follow the order of the Add calls: 14 images, index 0 for folder_recipe
    ''' through index 13 for folder_tag. Tree nodes that pick an image by index depend on this
    ''' order, so a new image belongs at the end.
    ''' </summary>
    Sub LoadImagesForTree()
        Dim Img As System.Drawing.Image
        With FMain.FImageTreeRecipe
            .Images.Clear()

            Img = My.Resources.folder_recipe
            .Images.Add(Img)
            Img = My.Resources.folder_recipe1
            .Images.Add(Img)
            Img = My.Resources.folder_rating
            .Images.Add(Img)
            Img = My.Resources.folder_time
            .Images.Add(Img)
            Img = My.Resources.folder_dificulty
            .Images.Add(Img)
            Img = My.Resources.folder_favorite
            .Images.Add(Img)
            Img = My.Resources.folder_new
            .Images.Add(Img)
            Img = My.Resources.folder_lastdownload
            .Images.Add(Img)
            Img = My.Resources.folder_search
            .Images.Add(Img)
            Img = My.Resources.folder_delete
            .Images.Add(Img)
            Img = My.Resources.folder_item1
            .Images.Add(Img)
            Img = My.Resources.folder_item2
            .Images.Add(Img)
            Img = My.Resources.folder_item3
            .Images.Add(Img)
            Img = My.Resources.folder_tag
            .Images.Add(Img)
        End With
    End Sub


    Sub mNewRecipe()
        ' An empty ID in SelectedIds and FID tells the editor that a new recipe is being made, not
        ' an existing one edited.
        ReDim SelectedIds(0)
        SelectedIds(0) = ""

        With FEditRecipe
            .FID.Text = "" 'Protože vkládám nově, tak se nic nezobrazuje
            ' ShowDialog blocks until the editor closes, so the recipe tree is reloaded only after
            ' a possible save.
            .ShowDialog()
        End With
        FMain.NodeSelectRecipe(True, False, Nothing)

    End Sub
    Public Sub mNewMenu()
        ReDim SelectedIds(0)
        SelectedIds(0) = ""

        With FEditMenu
            .FID.Text = "" 'Protože vkládám nově, tak se nic nezobrazuje
            .FSelectRecipesID.Text = ""
            .ShowDialog()
        End With

    End Sub

    ''' <summary>
    ''' A non-empty subfolder is passed as the "f" query parameter of the upload address. Any
    ''' failure is written to the error log with the file name and the stack trace, and it is not
    ''' raised to the caller.
    ''' </summary>
    Sub mUploadXMLRecipeFile(ByVal mFile As String, Optional ByVal mSubFolder As String = "")
        Try
            If mSubFolder <> "" Then
                mSubFolder = "?f=" & mSubFolder
            End If
            My.Computer.Network.UploadFile(mFile, "http://www.recipe-upload.example/ecb_apl_uploadxmlrecipe.php" & mSubFolder)
        Catch ex As Exception
            WriteErrorLog("Chyba mUploadXMLRecipeFile (Soubor" & mFile & "SubFolder:" & mSubFolder & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & vbCrLf & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString))
        End Try
    End Sub

    ''' <summary>
    ''' Resets RSENDINGPICTURE to 0 when the recipe picture has changed: when either path is empty
    ''' or missing, when the two files differ in length, or when the recipe is new. With both paths
    ''' empty nothing is done, and any exception is ignored.
    ''' </summary>
    Sub mSetIsSendingPicture(ByVal mFile1 As String, ByVal mFile2 As String, ByVal mIdRecipe As String, Optional ByVal mIsNewRecipe As Boolean = False)
        Try
            If mFile1 <> "" Or mFile2 <> "" Then
                ' An empty or missing path on either side counts as a changed picture.
                If mFile1 = "" OrElse mFile2 = "" OrElse Not System.IO.File.Exists(mFile1) OrElse Not System.IO.File.Exists(mFile2) Then
                    ExecuteSQL("UPDATE RECIPE SET RSENDINGPICTURE=0 WHERE RID=" & SaveField(mIdRecipe, 0), False)
                    Exit Sub
                End If
                Dim File1 As New System.IO.FileInfo(mFile1)
                Dim File2 As New System.IO.FileInfo(mFile2)

                ' Only the file lengths are compared, so two different pictures of the same size
                ' count as unchanged unless the recipe is new.
                If File1.Length <> File2.Length Or mIsNewRecipe = True Then
                    ExecuteSQL("UPDATE RECIPE SET RSENDINGPICTURE=0 WHERE RID=" & SaveField(mIdRecipe, 0), False)
                End If

                File1 = Nothing
                File2 = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
End Module
