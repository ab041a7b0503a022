Imports ICSharpCode.SharpZipLib.Checksums
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Partial Module Functions

    ''' <summary>
    ''' Writes one recipe or dining menu (a header row plus its ingredient or menu rows) into the
    ''' live tables, or into the ADMIN_*_EDITS tables when mAdminRun is set. The return value is 0
    ''' when a new header was inserted, 1 when an existing one was updated, 2 when update rules
    ''' blocked the header write (only rPack may have been touched), 3 when mRID is empty, a write
    ''' failed or a newer pack is already stored, and 9 when an exception was caught.
    ''' </summary>
    Public Function eQuickSaveRecipeMenu(ByVal mRID As String, ByVal mFieldHeader() As String, _
                                         ByVal mValueHeader() As String, _
                                         ByVal mFieldIngredients() As String, ByVal mValueIngredients(,) As String, _
                                         ByVal mPackName As String, Optional ByVal mNoCreateSearchText As Boolean = False, _
                                         Optional ByVal mROwnerID As String = "", Optional ByVal mAdminRun As Boolean = False, _
                                         Optional ByVal mEditAdminID As String = "", Optional ByVal SynchronizeTags As Boolean = False, _
                                         Optional ByVal Tags As String = "", Optional ByVal mIsRecipe As Boolean = True) As Integer
        Dim adotempStatus As String = ""
        Dim mSQL As String = ""
        Dim mSQLValue As String = ""
        ' Element 0 holds the search column name and element 1 its formatted value; both stay
        ' empty when no search text is built.
        Dim SearchText() As String = New String(1) {}
        Dim mTempIngredients() As String = New String(1) {}
        Dim mExportVerify As Boolean = False
        Dim mPackChange As Boolean = False
        Dim mIndex As Integer = 0
        Dim mIDField As String = ""
        Dim mExportOK As Boolean = False
        Dim mMoreRecipe As Integer = 0
        Dim mCategoryID As String = ""
        Dim mAdminText As String = ""
        Dim mStatus As Integer
        Dim myTempRecord(,) As String
        Dim mTable As String
        Dim mTableIngredients As String
        Dim q, w As Integer

        mStatus = 3

        Try
            If mIsRecipe Then
                If mAdminRun Then
                    mTable = "ADMIN_RECIPE_EDITS"
                    mTableIngredients = "ADMIN_INGREDIENTS_EDITS"
                Else
                    mTable = "RECIPE"
                    mTableIngredients = "INGREDIENTS"
                End If

                mIDField = "RRECIPE_ID"
            Else
                If mAdminRun Then
                    mTable = "ADMIN_DININGMENU_EDITS"
                    mTableIngredients = "ADMIN_DININGMENUROWS_EDITS"
                Else
                    mTable = "DININGMENU"
                    mTableIngredients = "DININGMENUROWS"
                End If

                ' Dining menus never build search text and link their rows through RPARENT_ID
                ' instead of RRECIPE_ID.
                mNoCreateSearchText = True
                mIDField = "RPARENT_ID"
            End If

            If mAdminRun Then
                ' Tags are never synchronised for admin edit runs, whatever the caller passed.
                SynchronizeTags = False
            End If

            SearchText(0) = ""
            SearchText(1) = ""

            mTempIngredients(0) = ""
            mTempIngredients(1) = ""

            ' If the caller already supplies an rSearchText column in the header, that value is
            ' used and none is built.
            If Not mNoCreateSearchText Then
                For q = 0 To UBound(mFieldHeader)
                    If LCase(mFieldHeader(q)) = "rsearchtext" Then
                        mNoCreateSearchText = True
                        Exit For
                    End If
                Next
            End If

            If Not mNoCreateSearchText Then
                ' mValueIngredients is indexed (field, row), so the rCaption column index found
                ' here selects the caption of every row; mFieldIngredients must contain rCaption
                ' here, otherwise the array access throws and the Catch returns 9.
                For q = 0 To UBound(mFieldIngredients)
                    If LCase(mFieldIngredients(q)) = "rcaption" Then Exit For
                Next

                ' Captions are joined with spaces and trimmed, e.g. rows "salt", "flour", "" give
                ' "salt flour  " and then "salt flour".
                For w = 0 To UBound(mValueIngredients, 2)
                    SearchText(1) = SearchText(1) & mValueIngredients(q, w) & " "
                Next

                SearchText(1) = Trim(SearchText(1))
                SearchText(1) = SaveField(SearchText(1), 0)
                SearchText(0) = "rSearchText"
            End If

            ' The pack name is passed through RemoveLastSeparator with ".ecf" before it is
            ' compared numerically below and written to rPack.
            mPackName = xFunction.RemoveLastSeparator(mPackName, ".ecf")
            ' In admin runs the existing record is never read, so this 1x1 array of empty strings
            ' leaves adotempStatus empty and the header is always inserted.
            ReDim myTempRecord(0, 0)

            If mRID <> "" Then

                If Not mAdminRun Then
                    ' The result is indexed (column, row): 0 is rID, 1 rVerifing, 2 rStatus, 3
                    ' rPack. An empty rID in row 0 is taken to mean no record exists yet.
                    myTempRecord = Firebird.SelectSQLArrayExpanded("SELECT rID, rVerifing, rStatus, rPack FROM " & mTable & " WHERE rID = " & SaveField(mRID, 0))

                    adotempStatus = myTempRecord(0, 0)

                    ' An empty rVerifing counts as not verified, and then the pack comparison is
                    ' skipped as well.
                    If myTempRecord(1, 0) = "" Then
                        mExportVerify = False
                    Else
                        mExportVerify = CBool(myTempRecord(1, 0))

                        If myTempRecord(3, 0) <> "" And mPackName <> "" Then
                            If IsNumeric(myTempRecord(3, 0)) And IsNumeric(mPackName) Then
                                ' If the stored pack number is higher than the incoming one, the
                                ' record is left as it is, e.g. stored 12 and incoming "10.ecf"
                                ' becomes 10, so nothing is written and 3 is returned.
                                If CInt(myTempRecord(3, 0)) > CInt(mPackName) Then
                                    mPackChange = True
                                End If
                            End If
                        End If
                    End If
                End If

                If adotempStatus = "" Then
                    mMoreRecipe = 0
                    ' rCategory_ID is not a real column here; its value is kept and passed to
                    ' CategoryActualize after the header is saved.
                    mSQL = "INSERT INTO " & mTable & " ("
                    mSQLValue = ""

                    For q = 0 To UBound(mFieldHeader)
                        If LCase(mFieldHeader(q)) = "rcategory_id" Then
                            mCategoryID = mValueHeader(q)
                        Else
                            mSQL = mSQL & mFieldHeader(q) & ", "

                            ' In rProcedure, "#(" and "#)" are turned back into "<" and ">" before
                            ' the value is stored.
                            If LCase(mFieldHeader(q)) = "rprocedure" Then mValueHeader(q) = ReplacedString(ReplacedString(mValueHeader(q), "#(", "<"), "#)", ">")
                            mSQLValue = mSQLValue & SaveField(mValueHeader(q), eTipeField(mFieldHeader(q))) & ", "
                        End If
                    Next

                    mSQL = xFunction.RemoveLastSeparator(mSQL, ", ")
                    mSQLValue = xFunction.RemoveLastSeparator(mSQLValue, ", ")

                    If mIsRecipe Then
                        If SearchText(1) <> "" Then
                            ' The search column is appended after the trailing separator has
                            ' already been removed, so it needs its own leading ", ".
                            mSQL = mSQL & ", " & SearchText(0)
                            mSQLValue = mSQLValue & ", " & SearchText(1)
                        End If
                    End If

                    mSQL = mSQL & ") VALUES (" & mSQLValue & ")"
                Else
                    ' Marks the record as an update; this becomes the return status when all rows
                    ' are saved.
                    mMoreRecipe = 1

                    If Not mPackChange Then
                        ' VB's And binds tighter than Or. An update is allowed when the owner
                        ' differs from app.Ekucharka_ID and either (a) the app is not admin,
                        ' rStatus is "0" and, for recipes, ImportEditImportedRecipes is set, or
                        ' (b) rStatus is "1" with ImportEditImportedAndEditRecipes for recipes,
                        ' and the record is unverified or ImportVerifingRecipes is set. Menus skip
                        ' every recipe-only flag.
                        If (Not app.EKAdmin And (mROwnerID <> app.Ekucharka_ID _
                                                 And myTempRecord(2, 0) = "0" _
                                                 And (app.ImportEditImportedRecipes And mIsRecipe Or Not mIsRecipe))) _
                           Or _
                           (mROwnerID <> app.Ekucharka_ID _
                            And (app.ImportEditImportedAndEditRecipes And myTempRecord(2, 0) = "1" And mIsRecipe Or Not mIsRecipe) _
                            And (Not mExportVerify Or (mExportVerify And app.ImportVerifingRecipes And mIsRecipe Or Not mIsRecipe))) Then

                            mSQL = "UPDATE " & mTable & " SET "

                            For q = 0 To UBound(mFieldHeader)
                                If LCase(mFieldHeader(q)) = "rcategory_id" Then
                                    mCategoryID = mValueHeader(q)
                                ElseIf LCase(mFieldHeader(q)) = "rprocedure" Then
                                    mValueHeader(q) = ReplacedString(ReplacedString(mValueHeader(q), "#(", "<"), "#)", ">")
                                    mSQL = mSQL & mFieldHeader(q) & " = " & SaveField(mValueHeader(q), eTipeField(mFieldHeader(q))) & ", "
                                Else
                                    mSQL = mSQL & mFieldHeader(q) & " = " & SaveField(mValueHeader(q), eTipeField(mFieldHeader(q))) & ", "
                                End If
                            Next

                            If mIsRecipe Then
                                ' No trailing separator is added to the search assignment, so
                                ' RemoveLastSeparator only strips a ", " left by the header loop.
                                If SearchText(1) <> "" Then mSQL = mSQL & SearchText(0) & " = " & SearchText(1)
                            End If

                            mSQL = xFunction.RemoveLastSeparator(mSQL, ", ")

                            mSQL = mSQL & " WHERE rID = " & SaveField(mRID, 0)
                        Else
                            ' When the full update is refused, only rPack is refreshed (for own
                            ' recipes when allowed, or for menus), and mSQL stays empty so the row
                            ' writes below are skipped.
                            If (app.ImportEditMyRecipes Or Not mIsRecipe) And Not app.EKAdmin Then
                                adotempStatus = AuxiliaryFunction.ExecuteSQL("UPDATE " & mTable & " SET rPack = " & xFunction.RemoveLastSeparator(SaveField(mPackName, 0), ".ecf") & " WHERE rID = " & SaveField(mRID, 0), False)
                            End If

                            mExportOK = True
                            mStatus = 2
                        End If
                    Else
                        mExportOK = True
                    End If
                End If

                ' An empty mSQL means the header was deliberately not written (newer pack or
                ' refused update), and the current mStatus is returned.
                If mSQL = "" Then
                    mExportOK = True
                Else
                    adotempStatus = AuxiliaryFunction.ExecuteSQL(mSQL, False)

                    If adotempStatus = "OK" Then
                        xInternal.CategoryActualize(mRID, Split(mCategoryID, ","), Not mIsRecipe, False, mAdminRun, mEditAdminID)

                        If SynchronizeTags And Tags <> "" Then
                            xInternal.TagsActualize(mRID, Split(Tags, ","), Not mIsRecipe, False)
                        End If

                        ' A mark-and-sweep for the rows: existing rows are flagged 'DEL', rows
                        ' written again get rTemp NULL, and rows still flagged are deleted after
                        ' success. Admin runs do not mark or sweep.
                        If Not mAdminRun Then AuxiliaryFunction.ExecuteSQL("UPDATE " & mTableIngredients & " SET RTEMP = 'DEL' WHERE " & mIDField & " = " & SaveField(mRID, 0), False)

                        ' Rows whose first field is empty are skipped. If every row is skipped,
                        ' adotempStatus keeps the header's "OK" and the save counts as successful.
                        For w = 0 To UBound(mValueIngredients, 2)
                            If mValueIngredients(0, w) <> "" Then
                                ' The rID column index is looked up only while handling row 0. If
                                ' row 0 is skipped, mIndex keeps its starting value 0.
                                If w = 0 Then
                                    mIndex = 0

                                    For mIndex = 0 To UBound(mFieldIngredients)
                                        If LCase(mFieldIngredients(mIndex)) = "rid" Then Exit For
                                    Next
                                End If

                                ' In admin runs the existence check is limited to the current edit
                                ' ID, and inserted rows carry rEditid.
                                If mAdminRun Then mAdminText = " AND REDITID = " & SaveField(mEditAdminID, 1)

                                ' A count of "0" means the row is new and is inserted; otherwise
                                ' it is updated by rID and its rTemp is cleared so the sweep keeps
                                ' it.
                                If Firebird.SelectSQL("SELECT count(*) FROM " & mTableIngredients & " WHERE rID = " & SaveField(mValueIngredients(mIndex, w), 0) & mAdminText) = "0" Then
                                    mSQL = "INSERT INTO " & mTableIngredients & " ("
                                    mSQLValue = ""

                                    For q = 0 To UBound(mFieldIngredients)
                                        mSQL = mSQL & mFieldIngredients(q) & ", "
                                        mSQLValue = mSQLValue & SaveField(mValueIngredients(q, w), eTipeField(mFieldIngredients(q))) & ", "
                                    Next

                                    If mAdminRun Then
                                        mSQL = mSQL & "rEditid, "
                                        mSQLValue = mSQLValue & SaveField(mEditAdminID, 1) & ", "
                                    End If

                                    mSQL = xFunction.RemoveLastSeparator(mSQL, ", ")
                                    mSQLValue = xFunction.RemoveLastSeparator(mSQLValue, ", ")

                                    mSQL = mSQL & ") VALUES (" & mSQLValue & ")"
                                    ' These per-row statuses are replaced after the loop by
                                    ' mMoreRecipe or 3.
                                    mStatus = 0
                                Else
                                    mSQL = "UPDATE " & mTableIngredients & " SET "

                                    For q = 0 To UBound(mFieldIngredients)
                                        mSQL = mSQL & mFieldIngredients(q) & " = " & SaveField(mValueIngredients(q, w), eTipeField(mFieldIngredients(q))) & ", "
                                    Next

                                    mSQL = xFunction.RemoveLastSeparator(mSQL, ", ")

                                    mSQL = mSQL & ", rTemp = NULL WHERE rID = " & SaveField(mValueIngredients(mIndex, w), 0)
                                    mStatus = 1
                                End If

                                adotempStatus = AuxiliaryFunction.ExecuteSQL(mSQL, False)

                                If adotempStatus <> "OK" Then
                                    If mIsRecipe Then
                                        GlobalProcedurs.WriteErrorLog(Lng("ELG00001") & ": Recipe_ID='" & mRID & "', Pack='" & mPackName & "', CHYBA: " & adotempStatus & vbNewLine & "SQL: " & mSQL)
                                    Else
                                        GlobalProcedurs.WriteErrorLog(Lng("ELG00009") & ": Menu_ID='" & mRID & "', Pack='" & mPackName & "', CHYBA: " & adotempStatus & vbNewLine & "SQL: " & mSQL)
                                    End If

                                    ' The first failing row stops the loop, leaving adotempStatus
                                    ' not "OK" so the rollback branch below runs.
                                    Exit For
                                End If
                            End If
                        Next

                        If adotempStatus = "OK" Then
                            If Not mAdminRun Then AuxiliaryFunction.ExecuteSQL("DELETE FROM " & mTableIngredients & " WHERE " & mIDField & " = " & SaveField(mRID, 0) & " AND RTEMP = 'DEL'", False)

                            mStatus = mMoreRecipe
                        Else
                            ' Rollback: rows of this record whose RTEMP is not 'DEL' are deleted,
                            ' then every mark is cleared so the rows flagged before the loop stay.
                            AuxiliaryFunction.ExecuteSQL("DELETE FROM " & mTableIngredients & " WHERE " & mIDField & " = " & SaveField(mRID, 0) & " AND RTEMP <> 'DEL'", False)

                            AuxiliaryFunction.ExecuteSQL("UPDATE " & mTableIngredients & " SET RTEMP = NULL WHERE " & mIDField & " = " & SaveField(mRID, 0), False)
                            mStatus = 3
                        End If
                    Else
                        If mIsRecipe Then
                            GlobalProcedurs.WriteErrorLog(Lng("ELG00003") & ": Recipe_ID='" & mRID & "', Pack='" & mPackName & "', CHYBA: " & adotempStatus & vbNewLine & "SQL: " & mSQL)
                        Else
                            GlobalProcedurs.WriteErrorLog(Lng("ELG00010") & ": Menu_ID='" & mRID & "', Pack='" & mPackName & "', CHYBA: " & adotempStatus & vbNewLine & "SQL: " & mSQL)
                        End If

                        ' A failed header write returns 3 without touching categories, tags or
                        ' rows.
                        mStatus = 3
                        mExportOK = True
                    End If
                End If
            Else
                GlobalProcedurs.WriteErrorLog(Lng("ELG00006") & ": Record_ID='" & mRID & "', Pack='" & mPackName & "' CHYBA: Není zadáno ID receptu/menu")
                mStatus = 3
            End If

            Return (mStatus)
        Catch MyError As Exception
            ' The log includes mSQL as it stood when the exception was thrown, which may be a
            ' statement that was only partly built.
            GlobalProcedurs.WriteErrorLog("SQL: " & mSQL & vbNewLine & vbNewLine & MyError.Message & vbNewLine & vbNewLine & MyError.StackTrace)

            Return (9)
        End Try
    End Function

    ''' <summary>
    ''' Removes the first grid row whose column 0 equals mRID. Exit For is needed because the loop
    ''' bound was fixed before the removal, so continuing would index past the shortened row
    ''' collection.
    ''' </summary>
    Public Sub mGridRowRemove(ByVal mRID As String)
        Dim i As Integer

        For i = 0 To FMain.FGrid.Rows.Count - 1
            If FMain.FGrid.Item(0, i).Value = mRID Then
                FMain.FGrid.Rows.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    '=== Function get user fields childs ========================================================
    Public Function mUserFiledChilds(ByVal mID As String, ByVal mIndex As Integer, ByRef mChildIDs() As String) As Boolean
        ' Collects every descendant of mID for the given rUserDefItem depth-first, appending to
        ' mChildIDs. mChildIDs must already be an allocated array because UBound is called on it.
        ' The return value is always True.
        Dim mChildIDsTEMP() As String
        Dim i As Integer

        mUserFiledChilds = True

        If mID <> "" Then
            ' mID is placed into the SQL as-is, so it is expected to be a numeric ID.
            mChildIDsTEMP = Firebird.SelectSQLArray("SELECT rID FROM UserFields WHERE rParent_ID = " & mID & " AND rUserDefItem = " & mIndex)

            For i = 0 To UBound(mChildIDsTEMP)
                If mChildIDsTEMP(i) <> "" Then
                    ReDim Preserve mChildIDs(UBound(mChildIDs) + 1)
                    mChildIDs(UBound(mChildIDs)) = mChildIDsTEMP(i)
                    ' Recursing right after each append gives depth-first order, e.g. parent 1
                    ' with children 2 and 3, where 2 has child 4, appends 2, 4, 3.
                    mUserFiledChilds(mChildIDsTEMP(i), mIndex, mChildIDs)
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Builds an OR chain over one user-item column, e.g. index 2 with IDs {"5", "", "7"} gives
    ''' "A.rUserItem2_ID=5 OR A.rUserItem2_ID=7". Blank IDs are skipped, and an empty set yields "".
    ''' </summary>
    Public Function mWriteUserFieldsSQL(ByVal mIndex As Integer, ByVal mUserIDs() As String) As String
        Dim i As Integer

        mWriteUserFieldsSQL = ""

        For i = 0 To UBound(mUserIDs)
            If Trim(mUserIDs(i)) <> "" Then
                mWriteUserFieldsSQL = mWriteUserFieldsSQL & "A.rUserItem" & mIndex & "_ID=" & mUserIDs(i) & " OR "
            End If
        Next

        mWriteUserFieldsSQL = xFunction.RemoveLastSeparator(mWriteUserFieldsSQL, " OR ")
    End Function

    '=== Function remove file ===================================================================
    Public Function mRemoveFile(ByVal mFile As String) As Boolean
        ' Returns True only when the file existed and was deleted. Any exception is swallowed,
        ' leaving the False set first.
        Try
            mRemoveFile = False

            If File.Exists(mFile) Then
                File.Delete(mFile)
                mRemoveFile = True
            End If
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Derives a pack password from the input and characters 1, 3, 8, 9 and the last of
    ''' app.Ekucharka_ID. It returns "" when either input is empty.
    ''' </summary>
    Public Function CalculationPasswordRecipePack(ByVal mPasswordPack As String) As String
        Dim PasswordNumber, RPL, DID, ZAP1, EID As Integer
        Dim RPL_T, DID_T, ZAP1_T, ZAP2_T, EID_T As String

        CalculationPasswordRecipePack = ""

        If app.Ekucharka_ID <> "" And mPasswordPack <> "" Then
            RPL_T = Left(app.Ekucharka_ID, 1)
            DID_T = Mid(app.Ekucharka_ID, 3, 1)
            ZAP1_T = Mid(app.Ekucharka_ID, 8, 1)
            ZAP2_T = Mid(app.Ekucharka_ID, 9, 1)
            EID_T = Right(app.Ekucharka_ID, 1)

            ' A non-digit at any of these positions falls back to fixed defaults (1, 2, 3, 0), so
            ' the result can always be computed.
            If IsNumeric(RPL_T) Then
                RPL = CInt(RPL_T)
            Else
                RPL = 1
            End If

            If IsNumeric(DID_T) Then
                DID = CInt(DID_T)
            Else
                DID = 2
            End If

            If IsNumeric(ZAP1_T) Then
                ZAP1 = CInt(ZAP1_T)
            Else
                ZAP1 = 3
            End If

            If IsNumeric(EID_T) Then
                EID = CInt(EID_T)
            Else
                EID = 0
            End If

            ' Math.Round rounds halves to even, so 2.5 becomes 2. Only the last digit is kept,
            ' e.g. digits 1, 4, 6, 9 average 5 and give 5.
            PasswordNumber = CInt(Math.Round(((RPL + DID + ZAP1 + EID) / 4), 0))
            PasswordNumber = CInt(Right(CStr(PasswordNumber), 1))
            ' Inserts the ninth ID character after position 9 and the digit before the final
            ' character, e.g. "ABCDEFGHIJKL" with "Z" and 5 gives "ABCDEFGHIZJK5L". Mid needs the
            ' input to have at least 10 characters, or its length argument is negative.
            CalculationPasswordRecipePack = Left(mPasswordPack, 9) & ZAP2_T & Mid(mPasswordPack, 10, Len(mPasswordPack) - 10) & PasswordNumber & Right(mPasswordPack, 1)
        End If

        If CalculationPasswordRecipePack = (mPasswordPack) Then CalculationPasswordRecipePack = ""
    End Function

    ''' <summary>
    ''' Takes a ";"-separated list of sent pack files and, for each, clears its rTemp marker in both
    ''' tables, sets rSending = 1 and deletes the file from SendRecipes.
    ''' </summary>
    Public Sub SendingRecipe(ByVal mFilesName As String)
        Dim i As Integer
        Dim mFilesNames() As String = Split(mFilesName, ";")

        For i = 0 To UBound(mFilesNames)
            If Len(mFilesNames(i)) > 6 Then
                If UCase(Right(mFilesNames(i), 4)) = ".ECF" Then
                    ' The two characters before ".ecf" are the pack number. CInt drops leading
                    ' zeros, e.g. "pack07.ecf" gives "07", then 7, and matches rows marked 'RP7'.
                    Dim mNumber As String = Right(mFilesNames(i), 6)
                    mNumber = Left(mNumber, 2)
                    If IsNumeric(mNumber) Then
                        mNumber = CInt(mNumber)
                        AuxiliaryFunction.ExecuteSQL("UPDATE Recipe SET rTemp = NULL, rSending = 1 WHERE rTemp = 'RP" & mNumber & "'", False)
                        AuxiliaryFunction.ExecuteSQL("UPDATE DININGMENU SET rTemp = NULL, rSending = 1 WHERE rTemp = 'RP" & mNumber & "'", False)

                        If File.Exists(app.PathApplicationData & "\SendRecipes\" & mFilesNames(i)) Then _
                            File.Delete(app.PathApplicationData & "\SendRecipes\" & mFilesNames(i))
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the string one position at a time as prefix, mapped character and suffix. Later
    ''' indexes stay aligned only while NKDecode_zn returns exactly one character.
    ''' </summary>
    Public Function NKDecodePassword(ByVal mPassword As String) As String
        Dim i As Integer
        NKDecodePassword = mPassword

        If Len(NKDecodePassword) > 0 Then
            For i = 1 To Len(NKDecodePassword)
                NKDecodePassword = Left(NKDecodePassword, i - 1) & NKDecode_zn(Mid(NKDecodePassword, i, 1)) & Right(NKDecodePassword, Len(NKDecodePassword) - i)
            Next
        End If
    End Function

    ''' <summary>
    ''' Hashes the ASCII bytes of value; characters outside ASCII are encoded as "?" first, so such
    ''' strings can hash alike.
    ''' </summary>
    Public Function MD5Hash(ByVal value As String) As Byte()
        Return (MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value)))
    End Function

    ''' <summary>
    ''' The shared DES object gets its key and ECB mode set again on every call, so no IV is used
    ''' and the result does not depend on earlier calls. The output is Base64 text.
    ''' </summary>
    Public Function Encrypt(ByVal stringToEncrypt As String, ByVal key As String) As String
        DES.Key = MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
        Return (Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length)))
    End Function

    ''' <summary>
    ''' Reverses Encrypt with the same key derivation. Any failure, such as invalid Base64, a wrong
    ''' key or bad padding, returns "", so an empty result cannot be told apart from an empty
    ''' plaintext.
    ''' </summary>
    Public Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String
        Try
            DES.Key = MD5Hash(key)
            DES.Mode = CipherMode.ECB
            ' Buffer used to decrypt
            Dim buffer As Byte() = Convert.FromBase64String(encryptedString)
            ' Decrypt the information.
            Return (ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length)))
        Catch e As Exception
            Return ("")
        End Try
    End Function

End Module
