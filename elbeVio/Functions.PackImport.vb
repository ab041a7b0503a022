' Imports `.ecf` recipe packs from a watched folder into the recipe database. Each pack is
' unzipped into a scratch folder under `Temp\~1` and its `recipes.ecd` is handed to
' `eImportRecipeFile`. The per-pack counts it produces are added into ByRef totals for the caller.
' After a successful import the pack's bundled pictures are copied into the picture folders and
' the pack files are deleted. `eImportPackage` serves the normal application-data folder and also
' records each imported pack name, while `eAdminImportPackage` serves the project's
' `_ZaslaneRecepty` folder, retries unzipping and keeps the unpacked error logs.
Option Explicit On
Imports System.IO
Imports System.IO.Compression
Imports System.Management
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams
Imports FirebirdSql.Data.FirebirdClient
Imports ICSharpCode.SharpZipLib.Zip

Partial Module Functions

    ''' <summary>
    ''' Processes every `.ecf` in `NewRecipes` in turn and reports outcomes only through the ByRef
    ''' counters. The Boolean result is True on every path shown. `mErrorPackRecipe`,
    ''' `mImportedNutrition`, `mChangeNutrition` and `mImportedTip` are not zeroed here, so they add
    ''' onto whatever the caller passes in.
    ''' </summary>
    Public Function eImportPackage(ByRef mChangeRecipes As Int32,
                                     ByRef mOkRecipes As Int32, ByRef mNoChangeRecipes As Int32, ByRef mErrorRecipes As Int32,
                                     ByRef mErrorPasswordRecipes As Int32, ByRef mErrorNoAccessPackRecipes As Int32,
                                     ByRef mErrorPackRecipe As Int32, ByRef mDuplicityRecipes As Int32,
                                     ByRef mDuplicityPack As Int32, ByRef mDeleteRecipePack As Int32, ByRef mOkMenu As Int32,
                                     ByRef mChangeMenu As Int32, ByRef mNoChangeMenu As Int32, ByRef mDuplicityMenu As Int32, ByRef mImportedNutrition As Int32, ByRef mChangeNutrition As Int32, ByRef mImportedTip As Int32) As Boolean

        ' Per-pack counters that receive one pack's figures from `eImportRecipeFile`; their values
        ' after each call are added into the matching ByRef totals.
        Dim xChangeRecipes As Integer
        Dim xOkRecipes As Integer
        Dim xNoChangeRecipes As Integer
        Dim xErrorRecipes As Integer
        Dim xErrorPasswordRecipes As Integer
        Dim xErrorNoAccessPackRecipes As Integer
        Dim xDuplicityRecipes As Integer
        Dim xChangeMenu As Integer
        Dim xOkMenu As Integer
        Dim xNoChangeMenu As Integer
        Dim xDuplicityMenu As Integer
        Dim xPack() As String
        ' Holds the decoded `eLastView` setting while it is being decremented after a pack import.
        Dim mLastPosition As Integer = 0
        Dim mReturnValue As Boolean = True
        ' Resets the caller's totals before any pack is read, so they reflect only this run.
        mErrorRecipes = 0
        mOkRecipes = 0
        mChangeRecipes = 0
        mNoChangeRecipes = 0
        mErrorPasswordRecipes = 0
        mErrorNoAccessPackRecipes = 0
        mDuplicityRecipes = 0
        mDuplicityPack = 0
        mDeleteRecipePack = 0
        mOkMenu = 0
        mChangeMenu = 0
        mNoChangeMenu = 0
        mDuplicityMenu = 0

        Dim xImportedNutrition As Integer = 0
        Dim xChangeNutrition As Integer = 0
        Dim xImportedTip As Integer = 0

        '*******Import recipe packs*********************************************
        If Directory.Exists(App.PathApplicationData & "\NewRecipes") Then
            ' aktualizovat
            If Dir(App.PathApplicationData & "\NewRecipes\*.ecf") <> "" Then
                ' Shared background-progress fields are set here for a progress display to read
                ' while the loop runs.
                mBackbroundLabelText = Lng("IMR00139") + "..."
                xPack = Directory.GetFiles(App.PathApplicationData & "\NewRecipes", "*.ecf")
                mBackbroundValue3 = 0
                ' `Value4` is the last array index, for example 4 when five packs exist, while
                ' `Value3` counts up once per pack attempt.
                mBackbroundValue4 = UBound(xPack)
                For i As Integer = 0 To UBound(xPack)
                    Try
                        Dim xImportFile As String
                        ' `GetFiles` with a three-letter extension pattern can also match longer
                        ' extensions such as `.ecfx`, so only names ending exactly in `.ecf` (any
                        ' case) are processed.
                        If LCase(Right(xPack(i), 4)) = ".ecf" Then
                            ' An empty result means the pack name is not yet in `DownloadedPacks`.
                            ' Quotes are doubled for SQL, so a name like `Mom's.ecf` is queried as
                            ' `Mom''s.ecf`.
                            If SelectSQL("SELECT rName FROM DownloadedPacks WHERE rName = '" & Replace(mFileSuck(xPack(i)), "'", "''") & "'") = "" Then
                                Dim xHistoryPackRecipes() As String

                                ' The scratch folder is emptied first so files left from a
                                ' previous pack cannot be picked up as part of this one.
                                ClearDirectory(App.PathApplicationData & "\Temp\~1")
                                mBackbroundLabel2Text = Lng("IMR00009")
                                ' An empty return means the unzip failed. Otherwise the result is
                                ' used as a folder prefix that `recipes.ecd` is appended to
                                ' directly, so it must end with a separator.
                                xImportFile = eUnZipFile(xPack(i), "\Temp\~1", True)
                                If xImportFile <> "" Then

                                    xImportFile = xImportFile & "recipes.ecd"
                                    If File.Exists(xImportFile) Then
                                        ' Progress text shows a one-based position, for example
                                        ' `[2 z 5]` for the second of five packs.
                                        mBackbroundLabel2Text = Lng("IMR00153") & " " & RemoveLastSeparator(LCase(mFileSuck(xPack(i))), ".ecf") & " [" & CStr(i + 1) & " z " & CStr(UBound(xPack) + 1) & "]" ' "Importuji recepty z balíčku"
                                        ' Passes False as the last argument, where the admin
                                        ' routine passes True for the same call.
                                        If eImportRecipeFile(xImportFile, xChangeRecipes, xOkRecipes, xNoChangeRecipes, xErrorRecipes, xErrorPasswordRecipes, xErrorNoAccessPackRecipes, xDuplicityRecipes, xChangeMenu, xOkMenu, xNoChangeMenu, xDuplicityMenu, xImportedNutrition, xChangeNutrition, xImportedTip, mFileSuck(xPack(i)), False) Then
                                            ' Totals are updated for every successful import, even
                                            ' if the pack is kept for a retry below because of
                                            ' errors.
                                            mOkRecipes = mOkRecipes + xOkRecipes
                                            mErrorRecipes = mErrorRecipes + xErrorRecipes
                                            mErrorPasswordRecipes = mErrorPasswordRecipes + xErrorPasswordRecipes
                                            mNoChangeRecipes = mNoChangeRecipes + xNoChangeRecipes
                                            mChangeRecipes = mChangeRecipes + xChangeRecipes
                                            mErrorNoAccessPackRecipes = mErrorNoAccessPackRecipes + xErrorNoAccessPackRecipes
                                            mDuplicityRecipes = mDuplicityRecipes + xDuplicityRecipes
                                            mOkMenu = mOkMenu + xOkMenu
                                            mChangeMenu = mChangeMenu + xChangeMenu
                                            mNoChangeMenu = mNoChangeMenu + xNoChangeMenu
                                            mDuplicityMenu = mDuplicityMenu + xDuplicityMenu
                                            mImportedNutrition = mImportedNutrition + xImportedNutrition
                                            mChangeNutrition = mChangeNutrition + xChangeNutrition
                                            mImportedTip = mImportedTip + xImportedTip
                                            ' The pack is recorded, its pictures copied and its
                                            ' files deleted only when this pack's own error counts are zero.
                                            ' Otherwise the .ecf stays in NewRecipes and is
                                            ' imported again on the next run.
                                            If xErrorRecipes = 0 And xErrorNoAccessPackRecipes = 0 Then
                                                Dim mImportFileAfter As String
                                                ' přesunu obrázek do adresáře
                                                ' Kopírovat i obrázky
                                                mImportFileAfter = RemoveLastSeparator(xImportFile, mFileSuck(xImportFile))

                                                ' `Main`, `Author` and `Ingredient` are read without
                                                ' an existence check. If one is missing, `GetFiles`
                                                ' throws, the Catch below counts a pack error, and
                                                ' the pack is neither recorded nor deleted.
                                                xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Main" & "\")
                                                For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                                    ' Copies overwrite existing pictures of the same
                                                    ' name.
                                                    File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Main\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                                Next
                                                xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Author" & "\")
                                                For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                                    File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Author\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                                Next
                                                xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Ingredient" & "\")
                                                For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                                    File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Ingredient\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                                Next
                                                ' `Procedure` pictures are optional in a pack, so
                                                ' this folder is checked before reading.
                                                If Directory.Exists(mImportFileAfter & "Procedure" & "\") Then
                                                    xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Procedure" & "\")
                                                    For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                                        File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Procedure\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                                    Next
                                                End If
                                                ' Recording the name here is what makes the
                                                ' duplicate check above reject this pack on later
                                                ' runs.
                                                ExecuteSQL("INSERT INTO DownloadedPacks (rName, rDate) VALUES ('" & Replace(mFileSuck(xPack(i)), "'", "''") & "', '" & Format(Now, "dd.MM.yyyy") & "')", False)
                                                If Not PaidUpdateRecipes() Then
                                                    ' Runs only when `PaidUpdateRecipes` returns False.
                                                    ' The stored setting is decoded and parsed, and if
                                                    ' it is above zero it is lowered by one and saved
                                                    ' back encoded with four leading spaces, for example
                                                    ' 3 becomes 2.
                                                    mLastPosition = mCIntPlus(Trim(mNKDeCode(NactiNastaveni("eLastView", "qkl29WhUg0a="))))
                                                    If mLastPosition > 0 Then
                                                        mLastPosition = mLastPosition - 1
                                                        UlozNastaveni("eLastView", mNKCode("    " & mLastPosition))
                                                    End If
                                                End If
                                                ' The pack and its extracted `recipes.ecd` are
                                                ' removed only after the record and picture copies
                                                ' succeeded, because any earlier exception skips
                                                ' these deletes.
                                                File.Delete(xPack(i))
                                                File.Delete(xImportFile)
                                            End If
                                        Else ' nejde import
                                            ' nelze zde smazat - dělá to import i pro uzivatele
                                            mErrorPackRecipe = mErrorPackRecipe + 1
                                        End If
                                    End If
                                Else
                                    ' nejde import
                                    If File.Exists(xPack(i)) Then
                                        ' When the unzip fails, the pack is deleted so it is not
                                        ' retried, and the failure is counted both as a deleted
                                        ' pack and as a pack error.
                                        File.Delete(xPack(i))
                                        mDeleteRecipePack = mDeleteRecipePack + 1
                                    End If
                                    WriteErrorLog(Lng("ELG00007") & ": RecipePack='" & xPack(i))
                                    mErrorPackRecipe = mErrorPackRecipe + 1
                                End If
                            Else
                                ' byl pokus o import již importovaných receptů
                                File.Delete(xPack(i))
                                ' An already-recorded pack is deleted without importing and
                                ' counted as a duplicate.
                                mDuplicityPack = mDuplicityPack + 1
                            End If
                        End If
                    Catch ex As Exception
                        ' Any exception in one pack is logged with its stack trace and counted,
                        ' and the loop continues with the next pack.
                        WriteErrorLog("RecipePack='" & xPack(i) & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
                        mErrorPackRecipe = mErrorPackRecipe + 1
                    End Try
                    ' Advances progress for every pack, whether it succeeded, failed or was
                    ' skipped.
                    mBackbroundValue3 = mBackbroundValue3 + 1
                Next
            End If
        End If
        ' Media flags are recomputed for all recipes even when no packs were found. The reset must
        ' run before the set, or recipes with media would be cleared again.
        ExecuteSQL("UPDATE RECIPE SET RISMEDIAINCLUDE = 0 WHERE RISMEDIAINCLUDE = 1", False)
        ExecuteSQL("UPDATE RECIPE SET RISMEDIAINCLUDE = 1 WHERE RPICTURE IS NOT NULL OR RVIDEO IS NOT NULL", False)
        ' No path sets this to False, so callers must read the counters to learn the outcome.
        Return mReturnValue
    End Function

    ''' <summary>
    ''' Imports every `.ecf` from the project's `_ZaslaneRecepty` folder. Unlike `eImportPackage`,
    ''' it does no duplicate check against `DownloadedPacks`, records nothing there, deletes each
    ''' successfully imported pack regardless of its error counts, and has no Try block, so any
    ''' exception ends the whole run. The last three counters are ByVal, so their totals stay inside
    ''' this call.
    ''' </summary>
    Public Function eAdminImportPackage(ByRef mChangeRecipes As Int32,
                                   ByRef mOkRecipes As Int32, ByRef mNoChangeRecipes As Int32, ByRef mErrorRecipes As Int32,
                                   ByRef mErrorPasswordRecipes As Int32, ByRef mErrorNoAccessPackRecipes As Int32,
                                   ByRef mErrorPackRecipe As Int32, ByRef mDuplicityRecipes As Int32,
                                   ByRef mOkMenu As Int32, ByRef mChangeMenu As Int32, ByRef mNoChangeMenu As Int32, ByRef mDuplicityMenu As Int32, ByVal mImportedNutrition As Int32, ByVal mChangeNutrition As Int32, ByVal mImportedTip As Int32) As Boolean

        Dim xChangeRecipes As Integer
        Dim xOkRecipes As Integer
        Dim xNoChangeRecipes As Integer
        Dim xErrorRecipes As Integer
        Dim xErrorPasswordRecipes As Integer
        Dim xErrorNoAccessPackRecipes As Integer
        Dim xDuplicityRecipes As Integer
        Dim xChangeMenu As Integer
        Dim xOkMenu As Integer
        Dim xNoChangeMenu As Integer
        Dim xDuplicityMenu As Integer
        Dim xImportedNutrition As Integer
        Dim xChangeNutrition As Integer
        Dim xImportedTip As Integer

        ' A late-bound COM object is created by ProgID and logged in with a value read from the
        ' registry, once per call and before any pack is handled.
        Dim xAbra As Object = CreateObject("AbraOLE.Application")
        xAbra.Login("Supervisor", GetRegistryValue("LoginGx", ""))

        Dim xPack() As String
        Dim mReturnValue As Boolean = True

        ' Resets the caller's totals so they cover only this run.
        mErrorRecipes = 0
        mOkRecipes = 0
        mChangeRecipes = 0
        mNoChangeRecipes = 0
        mErrorPasswordRecipes = 0
        mErrorNoAccessPackRecipes = 0
        mDuplicityRecipes = 0
        mOkMenu = 0
        mNoChangeMenu = 0
        mChangeMenu = 0
        mDuplicityMenu = 0
        mImportedNutrition = 0
        mChangeNutrition = 0
        mImportedTip = 0
        '*******Import recipe packs*********************************************
        If Directory.Exists(App.PathProject & "\_ZaslaneRecepty") Then
            ' aktualizovat
            xPack = Directory.GetFiles(App.PathProject & "\_ZaslaneRecepty", "*.ecf")
            ' `GetFiles` returns an empty array when nothing matches, giving `UBound` -1, so the
            ' loop is skipped.
            If UBound(xPack) > -1 Then
                mBackbroundLabelText = Lng("IMR00139") + "..."
                For i As Integer = 0 To UBound(xPack)
                    ClearDirectory(App.PathApplicationData & "\Temp\~1")
                    mBackbroundLabel2Text = Lng("IMR00009")
                    ' If subfolders survive clearing, a modal message names the folder and blocks
                    ' until dismissed, then the import continues anyway.
                    If UBound(Directory.GetDirectories(App.PathApplicationData & "\Temp\~1")) > -1 Then
                        MsgBox("Vyčisti adresář: " & App.PathApplicationData & "\Temp\~1")
                    End If

                    Dim xImportFile As String
                    ' The first unzip attempt passes True. If it returns empty, the folder is
                    ' cleared again and a second attempt is made with False, so packs that fail
                    ' one mode can still be opened.
                    xImportFile = eUnZipFile(xPack(i), "\Temp\~1", True)
                    If xImportFile = "" Then
                        ClearDirectory(App.PathApplicationData & "\Temp\~1")
                        xImportFile = eUnZipFile(xPack(i), "\Temp\~1", False)
                    End If

                    If xImportFile <> "" Then
                        xImportFile = xImportFile & "recipes.ecd"
                        If File.Exists(xImportFile) Then
                            mBackbroundLabel2Text = Lng("IMR00153") & " " & RemoveLastSeparator(LCase(mFileSuck(xPack(i))), ".ecf") & " (" & CStr(i + 1) & " z " & CStr(UBound(xPack) + 1) & ")" ' "Importuji recepty z balíčku"
                            ' Passes True as the last argument, where `eImportPackage` passes
                            ' False.
                            If eImportRecipeFile(xImportFile, xChangeRecipes, xOkRecipes, xNoChangeRecipes, xErrorRecipes, xErrorPasswordRecipes, xErrorNoAccessPackRecipes, xDuplicityRecipes, xChangeMenu, xOkMenu, xNoChangeMenu, xDuplicityMenu, xImportedNutrition, xChangeNutrition, xImportedTip, mFileSuck(xPack(i)), True) Then
                                mOkRecipes = mOkRecipes + xOkRecipes
                                mOkMenu = mOkMenu + xOkMenu
                                mErrorRecipes = mErrorRecipes + xErrorRecipes
                                mErrorPasswordRecipes = mErrorPasswordRecipes + xErrorPasswordRecipes
                                mNoChangeRecipes = mNoChangeRecipes + xNoChangeRecipes
                                mChangeRecipes = mChangeRecipes + xChangeRecipes
                                mChangeMenu = mChangeMenu + xChangeMenu
                                mNoChangeMenu = mNoChangeMenu + xNoChangeMenu
                                mErrorNoAccessPackRecipes = mErrorNoAccessPackRecipes + xErrorNoAccessPackRecipes
                                mDuplicityRecipes = mDuplicityRecipes + xDuplicityRecipes
                                mDuplicityMenu = mDuplicityMenu + xDuplicityMenu
                                mImportedNutrition = mImportedNutrition + xImportedNutrition
                                mChangeNutrition = mChangeNutrition + xChangeNutrition
                                mImportedTip = mImportedTip + xImportedTip
                                ' Totals above are added before the pictures are copied, so they
                                ' count this pack even if a later copy throws.
                                Dim mImportFileAfter As String
                                ' přesunu obrázek do adresáře
                                ' Kopírovat i obrázky
                                mImportFileAfter = RemoveLastSeparator(xImportFile, mFileSuck(xImportFile))

                                Dim xHistoryPackRecipes() As String
                                ' Each picture folder is copied only if present, so packs without
                                ' some of them still import.
                                If Directory.Exists(mImportFileAfter & "Main") Then
                                    xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Main" & "\")
                                    For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                        File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Main\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                    Next
                                End If
                                If Directory.Exists(mImportFileAfter & "Author") Then
                                    xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Author" & "\")
                                    For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                        File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Author\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                    Next
                                End If
                                If Directory.Exists(mImportFileAfter & "Ingredient") Then
                                    xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Ingredient" & "\")
                                    For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                        File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Ingredient\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                    Next
                                End If
                                If Directory.Exists(mImportFileAfter & "Procedure") Then
                                    xHistoryPackRecipes = Directory.GetFiles(mImportFileAfter & "Procedure" & "\")
                                    For jj As Int32 = 0 To UBound(xHistoryPackRecipes)
                                        File.Copy(xHistoryPackRecipes(jj), App.PicturesPath & "\Procedure\" & mFileSuck(xHistoryPackRecipes(jj)), True)
                                    Next
                                End If
                                ' If the unpacked pack contains an `errorlog.log`, it is kept
                                ' under `_ZaslaneRecepty\ERR` with a name built from the current
                                ' time in `yyyyMMdd_HHmmss` form, so logs from separate packs do
                                ' not overwrite each other.
                                If File.Exists(mImportFileAfter & "errorlog.log") Then
                                    File.Copy(mImportFileAfter & "errorlog.log", App.PathProject & "\_ZaslaneRecepty\ERR\errorlog_" & Format(Now, "yyyyMMdd_HHmmss") & ".log", True)
                                End If
                                ' The pack is deleted after any successful import, even if that
                                ' pack reported recipe errors.
                                File.Delete(xPack(i))
                                File.Delete(xImportFile)
                            Else
                                ' On an import failure the pack file stays in place, so it is
                                ' picked up again on the next run.
                                mErrorPackRecipe = mErrorPackRecipe + 1
                            End If
                        End If
                    Else
                        ' An unzip failure after both attempts is logged and counted, but the pack
                        ' file is not deleted here.
                        WriteErrorLog(Lng("ELG00007") & ": RecipePack='" & xPack(i))
                        mErrorPackRecipe = mErrorPackRecipe + 1
                    End If
                Next
            End If
        End If

        ' True on every path shown; outcomes are reported only through the counters.
        Return mReturnValue
    End Function

End Module
