' Loads recipe and menu records from the local database into shared DataTables on Main, then
' answers single-field lookups from row 0 of those caches, normalising each value through
' GetConvertFieldValue according to the field name. The quick loaders query only when the
' requested ID differs from the cached rID, and they reset Main.MyConvertRecipe. While that flag
' is on, recipe portion counts and ingredient quantities are reported for Main.MyBodyCount instead
' of the stored values. The module also loads language files into dictionaries, derives a machine
' identifier from the network adapter, reads and writes simple name=value files, and shows
' localised error boxes.
Option Explicit On
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Web
Imports System.Windows.Forms
Imports System.Management

Partial Module GlobalProcedurs

    ''' <summary>
    ''' The field getters below read only row 0, so after this load they report the first recipe
    ''' returned.
    ''' </summary>
    Public Sub GetAllRecipes()
        Main.CashRecipeDataTable = xInternal.SelectToDataTable("SELECT * FROM Recipe", "Recipe")
    End Sub
    ''' <summary>
    ''' Any failure (no table, no rows, unknown column) falls back to converting an empty string
    ''' rather than throwing; menu values pass mIsMenu True so tags are resolved as menu tags.
    ''' </summary>
    Public Function GetFieldValueMenu(ByVal mFieldName As String) As Object

        Try

            If Main.CashMenuDataTable Is Nothing = True Then
                Return GetConvertFieldValue(mFieldName, "", True)
            End If

            If Main.CashMenuDataTable.Rows.Count > 0 Then
                Return GetConvertFieldValue(mFieldName, Main.CashMenuDataTable.Rows(0)(mFieldName).ToString, True)
            Else
                Return GetConvertFieldValue(mFieldName, "", True)
            End If
        Catch ex As Exception
            Return GetConvertFieldValue(mFieldName, "", True)
        End Try

    End Function
    Public Function GetFieldValueMenuRows(ByVal mFieldName As String) As Object

        Try

            If Main.CashMenuRowDataTable Is Nothing = True Then
                Return GetConvertFieldValue(mFieldName, "", True)
            End If

            ' There is no row-count check here; an empty table throws and the Catch returns the
            ' empty-string conversion.
            Return GetConvertFieldValue(mFieldName, Main.CashMenuRowDataTable.Rows(0)(mFieldName).ToString, True)
        Catch ex As Exception
            Return GetConvertFieldValue(mFieldName, "", True)
        End Try

    End Function

    Public Function GetFieldValueRecipe(ByVal mFieldName As String, Optional ByVal NoConvertBodyCount As Boolean = False) As Object

        Try

            If Main.CashRecipeDataTable Is Nothing = True Then
                Return GetConvertFieldValue(mFieldName, "", False)
            End If

            ' With conversion active, the portion count is the target Main.MyBodyCount rather than
            ' the stored one, so callers see the count the quantities were scaled to.
            If Main.MyConvertRecipe And UCase(mFieldName) = "RBODYCOUNT" Then
                Return Main.MyBodyCount
            Else
                Return GetConvertFieldValue(mFieldName, Main.CashRecipeDataTable.Rows(0)(mFieldName).ToString, False)
            End If
        Catch ex As Exception
            Return GetConvertFieldValue(mFieldName, "", False)
        End Try

    End Function
    ''' <summary>
    ''' mIndex addresses ingredient rows in the RLIST order used by NacteniReceptuQuick; an index
    ''' out of range is caught and yields the empty-string conversion.
    ''' </summary>
    Public Function GetFieldValueIngredientRecipe(ByVal mFieldName As String, ByVal mIndex As Integer, Optional ByVal NoConvertBodyCount As Boolean = False) As Object
        Dim iValueIng As Double, iValueBez As Double

        Try

            If Main.CashRecipeIngredientsDataTable Is Nothing = True Then
                Return GetConvertFieldValue(mFieldName, "", False)
            End If

            If Main.MyConvertRecipe And UCase(mFieldName) = "RQUANTITY" And NoConvertBodyCount = False Then

                ' Scaling only happens when the recipe allows conversion, the stored count is
                ' non-zero (avoiding division by zero) and differs from the target. Example:
                ' stored count 4, quantity 200, target 6 gives 200 / 4 = 50 per portion, then 50 *
                ' 6 = 300.
                If GetFieldValueRecipe("RNOCONVERSION") = "0" And Main.CashRecipeDataTable.Rows(0)("RBODYCOUNT").ToString <> "0" And Main.CashRecipeDataTable.Rows(0)("RBODYCOUNT").ToString <> Main.MyBodyCount Then
                    iValueIng = 0 : iValueBez = 0
                    iValueIng = mCDbl(GetConvertFieldValue(mFieldName, Main.CashRecipeIngredientsDataTable.Rows(mIndex)(mFieldName).ToString, False))
                    iValueBez = (iValueIng / CDbl(Main.CashRecipeDataTable.Rows(0)("RBODYCOUNT").ToString))
                    ' The scaled quantity is rounded to two decimals and returned as a number,
                    ' while the unscaled branches return the converted string.
                    Return Math.Round((iValueBez * CDbl(Main.MyBodyCount)), 2)
                Else
                    Return GetConvertFieldValue(mFieldName, Main.CashRecipeIngredientsDataTable.Rows(mIndex)(mFieldName).ToString, False)
                End If

            Else
                Return GetConvertFieldValue(mFieldName, Main.CashRecipeIngredientsDataTable.Rows(mIndex)(mFieldName).ToString, False)
            End If
        Catch ex As Exception
            Return GetConvertFieldValue(mFieldName, "", False)
        End Try

    End Function

    ''' <summary>
    ''' Matching on LCase makes field names case-insensitive. Numeric fields pass through mCDbl but
    ''' land in the String result, so they come back as text.
    ''' </summary>
    Public Function GetConvertFieldValue(ByVal mFieldName As String, ByVal mFieldValue As String, Optional ByVal mIsMenu As Boolean = False) As Object
        Dim result As String = ""

        ' Trimming applies before every branch, so flag and date fields are returned trimmed but
        ' otherwise raw.
        mFieldValue = Trim(mFieldValue)

        Select Case LCase(mFieldName)
            Case "rorigin", "rcategory_id", "rsubcategory_id", "rbodycount", "rrating", "rtime", "rdifficulty", "rcountry_id", "ruseritem1_id", "ruseritem2_id", "ruseritem3_id", "radminsendingdate", "rlist", "rquantity", "renergyvalue", "rprotein", "rcarbohydrate", "rfats"
                result = mCDbl(mFieldValue)

            Case "rnoconversion", "rverifing", "rcheck", "rsending", "rsendingpicture", "riserrorrecipe", "rfavourite", "risbio", "ractualnet", "risonlinerecipe", "radminsend", "radminsending", "ristitle", "rerrorsending", "rstatus"
                Return mFieldValue

            Case "rdate"
                Return mFieldValue

            Case "rtag"
                Dim ValueTexts As String() = Nothing
                ' The stored tag value is resolved through xGlobal.GetTags and the resulting texts
                ' are joined with ", " for display.
                ValueTexts = xGlobal.GetTags(mFieldValue, mIsMenu, "A.rText", False)
                Return xFunction.UnSplit(ValueTexts, ", ")

            Case "rlanguage"
                result = UnCleanString(mFieldValue)
                ' Czech and Slovak spellings of the language name map to the internal names
                ' "czech" and "slovak"; any other value falls through as the uncleaned text.
                If result = "česky" Or result = "český" Then Return "czech"
                If result = "slovensky" Or result = "slovenský" Then Return "slovak"

            Case Else
                result = UnCleanString(mFieldValue)
        End Select
        Return result
    End Function

    Public Sub NacteniReceptuQuick(ByVal mIDRecipe As String)

        ' Reloading the same ID is skipped, so repeated calls cost one cache lookup. Single quotes
        ' are doubled to keep the ID inside the SQL string literal.
        If mIDRecipe <> GetFieldValueRecipe("rID") Then
            Dim mSafeID As String = Replace(mIDRecipe, "'", "''")
            Main.CashRecipeDataTable = xInternal.SelectToDataTable("SELECT * FROM Recipe WHERE rID = '" & mSafeID & "'", "Recipe")
            Main.CashRecipeIngredientsDataTable = xInternal.SelectToDataTable("SELECT * FROM Ingredients WHERE rRecipe_ID = '" & mSafeID & "' ORDER BY RLIST", "Ingredients")
            Main.CashRecipeCategoriesDataTable = xInternal.SelectToDataTable("SELECT * FROM CATEGORIESLINK WHERE Item_ID = '" & mSafeID & "'", "Categorieslink")
            ' A freshly loaded recipe starts unscaled until the caller switches conversion on
            ' again.
            Main.MyConvertRecipe = False
        End If

    End Sub

    Public Sub NacteniMenuQuick(ByVal mIDMenu As String)

        If mIDMenu <> GetFieldValueMenu("rID") Then
            Dim mSafeID As String = Replace(mIDMenu, "'", "''")
            Main.CashMenuDataTable = xInternal.SelectToDataTable("SELECT * FROM DININGMENU WHERE rID = '" & mSafeID & "'", "DININGMENU")
            Main.CashMenuRowDataTable = xInternal.SelectToDataTable("SELECT * FROM DININGMENUROWS WHERE RPARENT_ID = '" & mSafeID & "'", "DININGMENUROWS")
            Main.CashMenuCategoriesDataTable = xInternal.SelectToDataTable("SELECT * FROM CATEGORIESMENULINK WHERE Item_ID = '" & mSafeID & "'", "CATEGORIESMENULINK")
            ' This also clears the shared recipe conversion flag, so loading a menu turns off
            ' scaling for the cached recipe too.
            Main.MyConvertRecipe = False
        End If

    End Sub

    ''' <summary>
    ''' Tabulka starts with one default element, so an empty or failed query still returns a
    ''' one-element array. Errors are swallowed and return whatever rows were filled before the
    ''' failure.
    ''' </summary>
    Public Function NacteniSurovin(ByVal IDReceptu As String) As Main.Ingredients()
        Dim Tabulka(0) As Main.Ingredients

        Try

            Dim mArray(,) As String
            mArray = Firebird.SelectSQLArrayExpanded("SELECT rID, rIsTitle, rPicture, rQuantity, rUnit, rCaption, rNote FROM Ingredients WHERE rRecipe_ID = '" & Replace(IDReceptu, "'", "''") & "' ORDER BY rList ASC")

            ' The array is field-major: the first index selects the column in SELECT order and the
            ' second selects the row.
            For i As Long = 0 To UBound(mArray, 2)
                ReDim Preserve Tabulka(i)

                Tabulka(i).id = mArray(0, i)
                Tabulka(i).IsTitle = eBolToInt(mArray(1, i))
                Tabulka(i).Picture = mArray(2, i)

                Tabulka(i).Quantity = eRemoveDecimal(mArray(3, i))
                ' A zero quantity is blanked so that headings or items without an amount show no
                ' number.
                If Tabulka(i).Quantity = "0" Then Tabulka(i).Quantity = ""
                Tabulka(i).Unit = mArray(4, i)
                Tabulka(i).Text = mArray(5, i)
                Tabulka(i).Note = mArray(6, i)
            Next
        Catch

        End Try

        Return Tabulka

    End Function

    ''' <summary>
    ''' mIndexParameter selects the target dictionary: 0 fills Main.LngTmp, 1 fills LngTmp2 and any
    ''' other value fills LngTmp3.
    ''' </summary>
    Public Sub InitializeLanguage(ByVal mLanguage As String, Optional ByVal mIndexParameter As Integer = 0)
        Dim Dict As New Dictionary(Of String, String)

        Try

            If mLanguage = "" Then

                ' With no saved language, English is chosen only if its file exists, otherwise
                ' Czech, and the choice is persisted to the registry.
                If Main.App.Language = "" Then
                    If File.Exists(Main.App.Path & "\Language\english.lng") = True Then
                        Main.App.Language = "english"
                    Else
                        Main.App.Language = "czech"
                    End If
                    SetRegistryValue("Language", Main.App.Language)
                End If

                If Main.App.Language = "" Then Main.App.Language = "czech"
                mLanguage = Main.App.Language

            End If

            Dim temp As String = My.Computer.FileSystem.ReadAllText(Main.App.Path & "\Language\" & mLanguage & ".lng")
            Dim mItems() As String = Split(temp, vbCrLf)
            Dim aSplit() As String
            For nI As Integer = 0 To UBound(mItems)
                ' Each line has the form "[KEY] text". Splitting on "]" and dropping the first
                ' character turns "[ERR00001] Error" into key "ERR00001" and value "Error". Text
                ' after a second "]" is dropped, and lines without "]" are ignored.
                aSplit = Split(mItems(nI), "]")
                If UBound(aSplit) > 0 Then
                    aSplit(0) = Right(aSplit(0), Len(aSplit(0)) - 1)
                    aSplit(1) = Trim(aSplit(1))
                    aSplit(1) = mAddEnterStr(aSplit(1))
                    ' A duplicate key makes Dict.Add throw, which sends the whole load into the
                    ' Czech fallback.
                    If aSplit(0) <> "" And aSplit(1) <> "" Then Dict.Add(aSplit(0), aSplit(1))
                End If
            Next

            Select Case mIndexParameter
                Case 0
                    Main.LngTmp = Dict
                Case 1
                    Main.LngTmp2 = Dict
                Case Else
                    Main.LngTmp3 = Dict
            End Select

        Catch
            Main.App.Language = "czech"
            ' The fallback reloads Czech into LngTmp; the guard stops endless recursion when Czech
            ' itself fails to load.
            If LCase(mLanguage) <> "czech" Then InitializeLanguage(Main.App.Language)
            Err.Clear()
            SetRegistryValue("Language", "czech")
            Main.App.Language = "czech"
        End Try

    End Sub
    Public Function GetMAC() As String
        Dim mgtClass2 As ManagementClass
        Dim Cislo As String = ""

        Try
            Dim mgtClass As New System.Management.ManagementClass("Win32_Service")

            Cislo = ""
            mgtClass2 = New System.Management.ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim objCol As ManagementObjectCollection = mgtClass2.GetInstances
            ' Every IP-enabled adapter overwrites Cislo, so the last one wins; with none the
            ' result stays empty. Colons are removed from the MAC.
            For Each objMO As ManagementObject In objCol
                If objMO.Item("IPEnabled") = True Then
                    Cislo = ReplacedString(objMO.Item("MacAddress").ToString(), ":", "")
                End If
            Next objMO

        Catch
            Randomize()

            ' Each value lies in 1 to 999; they are joined after the current date and time digits
            ' with "0" separators to form an identifier unlikely to repeat.
            Dim mRandom1 As Integer = Int((999 * Rnd()) + 1)
            Dim mRandom2 As Integer = Int((999 * Rnd()) + 1)
            Dim mRandom3 As Integer = Int((999 * Rnd()) + 1)

            Cislo = DateAndTime.Day(Now) & Month(Now) & Year(Now) & Hour(Now) & Minute(Now) & Second(Now) & mRandom1 & "0" & mRandom2 & "0" & mRandom3
        End Try

        Return Cislo

    End Function
    Public Function GetINIFile(ByVal mFileName As String, ByVal mParam As String, Optional ByVal mDefaulValue As String = "") As String
        Dim mText As String = ""

        Dim temp As String = My.Computer.FileSystem.ReadAllText(mFileName, Main.EncodeWin)
        Dim mItems() As String = Split(temp, vbCrLf)

        For nI As Long = 0 To UBound(mItems)
            ' The first line whose start matches mParam case-insensitively wins; its value is
            ' everything after mParam plus one separator character, so "Path=C:\x" with mParam
            ' "Path" yields "C:\x".
            If UCase(Left(mItems(nI), Len(mParam))) = UCase(mParam) Then
                mText = Right(mItems(nI), Len(mItems(nI)) - (Len(mParam) + 1))
                Exit For
            End If
        Next

        ' An empty value and a missing entry are treated alike and both return the default.
        If mText = "" Then mText = mDefaulValue

        Return mText

    End Function
    Public Function SetINIFile(ByVal mFileName As String, ByVal mParam As String, ByVal mValue As String) As Boolean
        Dim mNewFile As String = ""
        Dim mExist As Boolean = False

        Dim temp As String = My.Computer.FileSystem.ReadAllText(mFileName, Main.EncodeWin)
        Dim mItems() As String = Split(temp, vbCrLf)

        For nI As Long = 0 To UBound(mItems)
            ' Every line starting with mParam is rewritten as mParam=mValue, blank lines are
            ' dropped, and the entry is appended if absent.
            If UCase(Left(mItems(nI), Len(mParam))) = UCase(mParam) Then
                mNewFile = mNewFile & mParam & "=" & mValue & vbCrLf
                mExist = True
            Else
                If Trim(mItems(nI)) <> "" Then mNewFile = mNewFile & mItems(nI) & vbCrLf
            End If
        Next

        If mExist = False Then mNewFile = mNewFile & mParam & "=" & mValue & vbCrLf

        ' The trailing CRLF is removed so the file does not grow an empty last line on each save.
        mNewFile = RemoveLastSeparator(mNewFile, vbCrLf)

        My.Computer.FileSystem.WriteAllText(mFileName, mNewFile, False, Main.EncodeWin)

        Return True

    End Function
    Public Sub ShowError(ByVal mText As String, ByVal mCisloChyby As String, ByVal mERRDesription As String, ByVal mErrLastDllError As String, ByVal mErrNumber As String)
        ' Captions come from the loaded language dictionary, so InitializeLanguage must have run
        ' for the keys to resolve.
        MsgBox(Lng("ERR00002") & ": " & mERRDesription & vbCrLf & Lng("ERR00003") & ": " & mCisloChyby & vbCrLf & vbCrLf & mText, MsgBoxStyle.Critical, Lng("ERR00001"))
    End Sub
End Module
