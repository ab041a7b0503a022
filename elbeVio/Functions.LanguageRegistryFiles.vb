Imports System.IO
Imports Microsoft.Win32
Partial Module Functions
    ''' <summary>
    ''' Maps a three-letter prefix to the section header text it belongs under. The match is exact:
    ''' anything not listed, including lower-case forms such as "mai", falls through to the empty
    ''' string at the end.
    ''' </summary>
    Public Function mCategoryLanguage(ByVal mPrefix As String) As String
        Select Case mPrefix
            Case "MAI"
                Return "==MAIN=="
            Case "GLO"
                Return "==GLOBAL=="
            Case "DAT"
                Return "==DATABASE=="
            Case "ERR"
                Return "==ERROR=="
            Case "CAT"
                Return "==CATEGORY=="
            Case "SCA"
                Return "==SUBCATEGORY=="
            Case "DIF"
                Return "==DIFFICULTY=="
            Case "ORI"
                Return "==ORIGIN=="
            Case "TIM"
                Return "==TIME=="
            Case "COU"
                Return "==COUNTRY=="
            Case "EDR"
                Return "==EDITRECIPE=="
            Case "EDP"
                Return "==EDITPICTURE=="
            Case "MAC"
                Return "==MASSCORRECTION=="
            Case "IMR"
                Return "==IMPORTRECIPE=="
            Case "ELG"
                Return "==ERRORLOG=="
            Case "PSW"
                Return "==PASSWORD=="
            Case "SET"
                Return "==SETTINGS=="
            Case "BMI"
                Return "==BMI=="
            Case "ALC"
                Return "==ALCOHOL=="
            Case "DAC"
                Return "==DANGERCODE=="
            Case "EXP"
                Return "==EXPORT=="
            Case "WEB"
                Return "==WEB=="
            Case "DEL"
                Return "==DELETE=="
            Case "EUF"
                Return "==EDITUSERFIELD=="
            Case "EFW"
                Return "==EDITFAVOURITEWWW=="
            Case "FAP"
                Return "==FAVORITEPAGES=="
            Case "CAL"
                Return "==CALLENDAR=="
            Case "VIR"
                Return "==VIEWRECIPE=="
            Case "REC"
                Return "==RECIPECONVERTION=="
            Case "SHL"
                Return "==SHOPPINGLIST=="
            Case "SER"
                Return "==SEARCH=="
            Case "PRT"
                Return "==PRINT=="
            Case "CON"
                Return "==CONVERTUNIT=="
            Case "ACT"
                Return "==ACTIVATE=="
            Case "LOC"
                Return "==LOCALIZE=="
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Returns True only when at least one new activation period was stored in this run. Starting
    ''' from False means the offline branch returns False without assigning it again.
    ''' </summary>
    Public Function AutoActivate(Optional ByVal mShowMessage As Boolean = False) As Boolean
        Dim mText, mCodes() As String
        Dim i, p As Integer
        Dim mPeriodFrom, mPeriodTo As String
        mPeriodFrom = ""
        mPeriodTo = ""
        p = 0
        AutoActivate = False
        If IsConnectNet() = True Then
            ' The code list is fetched for this installation's identifier and split on line feeds,
            ' one activation code per line.
            mText = DownloadInfoFile("http://www.recipes-app.example/ek_803532WSQF13.php?id=" & App.Ekucharka_ID)
            mCodes = Split(mText, Chr(10))
            ' A final element of exactly "end" marks a complete list. Every row is first flagged
            ' invalid. The loop then flags the codes that are still present as valid again, and
            ' the delete after the loop removes the rest. Without "end", nothing is invalidated or
            ' deleted.
            If mCodes(UBound(mCodes)) = "end" Then ExecuteSQL("UPDATE Activation SET rValid=0")
            For i = 0 To UBound(mCodes)
                ' Blank lines skip every branch. A trailing line feed produces one, as does the
                ' "end" marker itself.
                If mCodes(i) <> "" And mCodes(i) <> "end" Then
                    ' A code not yet stored as unblocked is decoded as a new code. A code already
                    ' stored goes to the Else branch, which only marks it valid again.
                    If SelectSQL("SELECT Count(*) FROM Activation WHERE rActivationCode = " & SaveField(CleanString(mCodes(i)), 4) & " AND rIsBlocked = 0") = "0" Then
                        ' DecodeAktualizationCode fills mPeriodFrom and mPeriodTo through its
                        ' arguments. Both must be non-empty before anything is written. They are
                        ' not reset between iterations.
                        If DecodeAktualizationCode(mCodes(i), mPeriodFrom, mPeriodTo) = True Then
                            If mPeriodFrom <> "" And mPeriodTo <> "" Then
                                If SelectSQL("SELECT count(*) FROM Activation WHERE rPeriodFrom = " & SaveField(mPeriodFrom, 1) & " AND rPeriodTo = " & SaveField(mPeriodTo, 1) & " AND rIsBlocked = 1") <> "0" Then
                                    ExecuteSQL("UPDATE Activation SET rIsBlocked=0, rValid=1 WHERE rPeriodFrom = " & SaveField(mPeriodFrom, 1) & " AND rPeriodTo = " & SaveField(mPeriodTo, 1) & " AND rIsBlocked = 0")
                                Else
                                    ExecuteSQL("INSERT INTO Activation (rPeriodFrom, rPeriodTo, rIsBlocked, rActivationCode, rValid) VALUES (" & SaveField(mPeriodFrom, 1) & ", " & SaveField(mPeriodTo, 1) & ", " & 0 & ", " & SaveField(mCodes(i), 0) & ", 1)")
                                End If
                                ' Counts the codes whose period was written in this run. Codes
                                ' that were only revalidated are not counted.
                                p = p + 1
                            End If
                        End If
                    Else
                        ExecuteSQL("UPDATE Activation SET rValid = 1 WHERE rActivationCode = " & SaveField(CleanString(mCodes(i)), 0) & " AND rIsBlocked = 0")
                    End If
                End If
            Next i
            If mCodes(UBound(mCodes)) = "end" Then ExecuteSQL("DELETE FROM Activation WHERE rValid = 0")
            ' With mShowMessage False, the user is told only when something new arrived. With it
            ' True, a "nothing new" message is also shown.
            If p > 0 Then
                If mShowMessage = True Then
                    MsgBox(Lng("ACT00016") & ".", MsgBoxStyle.Information, Lng("ACT00001"))
                Else
                    If PaidUpdateRecipes() = True Then
                        MsgBox(Lng("ACT00029") & "." & Chr(13) & Chr(10) & Lng("ACT00030") & ".",
                               MsgBoxStyle.Information, Lng("ACT00001"))
                    Else
                        MsgBox(Lng("ACT00029") & ".",
                               MsgBoxStyle.Information, Lng("ACT00001"))
                    End If
                End If
                AutoActivate = True
            Else
                If mShowMessage = True Then
                    MsgBox(Lng("ACT00018") & ".", MsgBoxStyle.Information, Lng("ACT00001"))
                End If
                AutoActivate = False
            End If
        Else
            ' When offline, a message appears only if one was requested, and the function stays
            ' False.
            If mShowMessage = True Then
                MsgBox(Lng("ERR00033") & "!" & Chr(13) & Chr(10) & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
            End If
        End If
    End Function
    Public Function mNKCode(ByVal mText As String) As String
        ' Encrypts with a fixed key and then passes the result through MyCodeText. mNKDeCode
        ' undoes the two steps in reverse order.
        Return MyCodeText(Encrypt(mText, "SaEv838043"))
    End Function
    Public Function mNKDeCode(ByVal mText As String) As String
        ' Blank or whitespace-only input returns "" at once, so Decrypt never sees an empty
        ' payload.
        If Trim(mText) = "" Then Return ""
        Return Decrypt(MyDecodeText(mText), "SaEv838043")
    End Function
    Public Function GetLngAddresar(ByVal mPrefilPath As String, ByVal mFile As String) As String
        ' Uses the current language's folder only if this particular file exists there. Otherwise
        ' the file is looked up under "czech", which is assumed to hold every file.
        If File.Exists(mPrefilPath & "\" & App.Language & "\" & mFile) Then
            Return App.Language
        Else
            Return "czech"
        End If
    End Function
    Public Function WWWNoNullParameter(ByVal mParameterName As String, ByVal mParameterValue As String) As String
        ' Builds an optional query fragment from the name followed by the converted value. A blank
        ' value yields "", so the parameter disappears from the URL entirely. For example, ("&q=",
        ' " ") gives "".
        If Trim(mParameterValue) <> "" Then
            Return mParameterName & mGoogleConvert(mParameterValue)
        Else
            Return ""
        End If
    End Function
    Public Function mGetLanguageFromDomain(ByVal mDomain As String) As String
        ' Only the last three characters are compared, lower-cased. "Shop.DE" gives ".de" and so
        ' "german", while "site.com" gives "com" and so "".
        Select Case LCase(Microsoft.VisualBasic.Right(mDomain, 3))
            Case ".cz"
                Return "czech"
            Case ".sk"
                Return "slovak"
            Case ".pl"
                Return "polish"
            Case ".hu"
                Return "hungarian"
            Case ".de"
                Return "german"
            Case ".uk", ".us", ".ca"
                Return "english"
        End Select
        Return ""
    End Function
    Public Function eLanguageToID(ByVal mTextLanguage As String) As Integer
        Dim mSQL As String
        mSQL = SelectSQL("SELECT rId FROM Languages WHERE rName = " & SaveField(mTextLanguage, 0))
        ' An unknown name yields no row. It is mapped to 0, which eIDToLanguageTo in turn treats
        ' as "no language".
        If mSQL = "" Then mSQL = "0"
        Return CInt(mSQL)
    End Function
    Public Function eIDToLanguageTo(ByVal mIDLanguage As Integer) As String
        Dim mSQL As String
        ' 0 short-circuits to "" without querying the database.
        If mIDLanguage = 0 Then Return ""
        mSQL = SelectSQL("SELECT rName FROM Languages WHERE rId = " & SaveField(mIDLanguage, 1))
        Return mSQL
    End Function
    Public Function PlusInteger(ByVal mNumber As Integer) As Integer
        ' Clamps negatives to zero. For example, -5 gives 0 and 7 gives 7.
        If mNumber < 0 Then Return 0
        Return mNumber
    End Function
    Public Function IsNetFramework4Extended() As Boolean
        Try
            ' Only the presence of the key is checked; its values are never read. Any exception,
            ' such as a denied registry access, is treated the same as a missing key.
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\.NETFramework\\v4.0.30319\\SKUs\\.NETFramework,Version=v4.0", False)
            If regKey Is Nothing Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetRegistryValue(ByVal mKey As String, Optional DefaultValue As String = "") As String
        Dim mReturnValue As String
        ' The key is opened writable and created if missing, so even a read creates the
        ' application's key under the current user.
        Dim rkRegKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\elbeVio", True)
        If rkRegKey Is Nothing Then
            rkRegKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\elbeVio")
        End If
        If Not rkRegKey Is Nothing Then
            mReturnValue = CStr(rkRegKey.GetValue(mKey, ""))
            rkRegKey.Close()
        Else
            mReturnValue = ""
        End If
        ' A missing value and a stored empty string both give DefaultValue, so an empty setting
        ' cannot be told apart from an absent one.
        If mReturnValue = "" Then mReturnValue = DefaultValue
        Return mReturnValue
    End Function
    Public Function SetRegistryValue(ByVal mKey As String, ByVal mValue As String) As Boolean
        ' Follows the same open-or-create pattern as GetRegistryValue. The value is always stored
        ' as a string.
        Dim rkRegKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\elbeVio", True)
        If rkRegKey Is Nothing Then
            rkRegKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\elbeVio")
        End If
        If Not rkRegKey Is Nothing Then
            rkRegKey.SetValue(mKey, mValue)
            rkRegKey.Close()
            Return False
        End If
        Return False
    End Function
    Public Function AutoDownloadNewRecipesPack() As String()
        Dim mText As String
        Dim mLines() As String
        ' mDownload starts with one empty slot, and x starts at -1. The first new pack therefore
        ' lands in index 0. If nothing new is found, a one-element array holding Nothing is
        ' returned rather than an empty array.
        Dim mDownload(0) As String
        Dim i, x As Integer
        Dim mCode() As Object
        x = -1
        mText = DownloadInfoFile("http://www.recipes-app.example/ek_815D3WN9F0Q.php")
        If mText <> "" Then
            mLines = Split(mText, Chr(10))
            For i = 0 To UBound(mLines)
                ' Each line is split on "|", and only lines with at least three fields are
                ' considered. The first field plus ".ecf" is the pack file name.
                mCode = Split(mLines(i), CChar("|"))
                If UBound(mCode) > 1 Then
                    ' A pack is listed only if no row in DownloadedPacks already has that file
                    ' name.
                    If SelectSQL("SELECT rName FROM DownloadedPacks WHERE rName = " & SaveField(CStr(mCode(0)) & ".ecf", 0)) = "" Then
                        x = x + 1
                        ReDim Preserve mDownload(x)
                        mDownload(x) = mCode(0) & ".ecf"
                    End If
                End If
            Next i
        End If
        Return mDownload
    End Function
    Public Function mCopyFiles(ByVal mSource As String, ByVal mDestination As String) As Boolean
        Dim i As Double
        Dim mFiles() As String
        mCopyFiles = True
        Try
            ' Both directories must already exist, or the function returns False without copying
            ' anything.
            If Directory.Exists(mSource) = True And Directory.Exists(mDestination) = True Then
                ' Only files directly in mSource are copied, not subdirectories.
                mFiles = Directory.GetFiles(mSource)
                For i = 0 To UBound(mFiles)
                    ' Existing destination files are skipped, never overwritten. If an exception
                    ' interrupts the loop, the result is False, but files already copied stay in
                    ' place.
                    If File.Exists(mDestination & "\" & mFileSuck(mFiles(i))) = False Then File.Copy(mFiles(i), mDestination & "\" & mFileSuck(mFiles(i)))
                Next i
            Else
                mCopyFiles = False
            End If
        Catch ex As Exception
            mCopyFiles = False
        End Try
    End Function
    Public Function IsAccesToWriteDirectory(ByVal mPathDirectory As String) As Boolean
        ' Probes write access with a temporary file named "~test.tmp" inside the directory. Any
        ' leftover probe file is deleted first.
        Dim mPath As String = mPathDirectory & "\~test.tmp"
        IsAccesToWriteDirectory = True
        Try
            If File.Exists(mPath) = True Then File.Delete(mPath)
            ' The file is written and then appended to, which exercises both create and append. A
            ' missing directory or denied access throws, and the Catch turns that into False.
            My.Computer.FileSystem.WriteAllText(mPath, "1", False, EncodeWin)
            My.Computer.FileSystem.WriteAllText(mPath, "2", True, EncodeWin)
            ' The probe is removed on success, so the check leaves nothing behind.
            If File.Exists(mPath) = True Then
                File.Delete(mPath)
            Else
                IsAccesToWriteDirectory = False
            End If
        Catch ex As Exception
            IsAccesToWriteDirectory = False
        End Try
    End Function
    Public Function ValidateAccess(Optional ByVal mShowMessage As Boolean = False) As Boolean
        Dim i As Integer
        ' Nine fixed data directories under the application data path are probed. Each one must be
        ' writable for the check to pass.
        Dim mDirectories(8) As String
        Dim mNot As String = ""
        mDirectories(0) = App.PathApplicationData & "\Data\Backup"
        mDirectories(1) = App.PathApplicationData & "\Data\Pictures\Main"
        mDirectories(2) = App.PathApplicationData & "\Data\Pictures\Author"
        mDirectories(3) = App.PathApplicationData & "\Data\Pictures\Ingredient"
        mDirectories(4) = App.PathApplicationData & "\NewRecipes"
        mDirectories(5) = App.PathApplicationData & "\SendRecipes"
        mDirectories(6) = App.PathApplicationData & "\Temp\~1"
        mDirectories(7) = App.PathApplicationData & "\Temp\~2"
        mDirectories(8) = App.PathApplicationData & "\Temp\~3"

        For i = 0 To UBound(mDirectories)
            If IsAccesToWriteDirectory(mDirectories(i)) = False Then
                ' Each failing path is added on its own line, so the message lists every directory
                ' at once instead of stopping at the first.
                mNot = mNot & Chr(13) & Chr(10) & mDirectories(i)
            End If
        Next i

        If mNot <> "" Then
            If mShowMessage = True Then
                ' The splash screen is closed before the message box is shown.
                mCloseSplash()
                MsgBox(Lng("ERR00035") & ":" & Chr(13) & Chr(10) & mNot & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Lng("ERR00036") & "." & Chr(13) & Chr(10) & Lng("ERR00037") & ".", MsgBoxStyle.Critical, Lng("ERR00038"))
            End If
            Return False
        End If
        Return True
    End Function
    Public Function CleanTagString(ByVal mText As String) As String
        Dim i As Integer
        Dim mString(), mTextSave As String
        CleanTagString = ""
        mTextSave = ""
        If mText <> "" Then
            ' The text is lower-cased before splitting on commas. Each entry is trimmed, empty
            ' entries are dropped, and the rest are rejoined with bare commas. For example, "
            ' Soup, ,Fish " gives "soup,fish". Duplicates are kept, and empty input gives "".
            mString = Split(LCase(mText), ",")
            For i = 0 To UBound(mString)
                mString(i) = Trim(mString(i))
                If mString(i) <> "" Then
                    If mTextSave <> "" Then mTextSave = mTextSave & ","
                    mTextSave = mTextSave & mString(i)
                End If
            Next i
        End If
        Return mTextSave
    End Function
    Public Function mConvertDiacritic(ByVal mText As String) As String
        Dim i As Integer
        Dim mChar(), mCharDiacritic() As String
        ' The two arrays are parallel: the token at index i becomes the character at index i, so
        ' both must keep the same length and order. Replace is case-sensitive, so "[ee]" and
        ' "[EE]" are distinct tokens. For example, "[ccc]esk[yy]" becomes "český".
        mChar = New String() {"[ee]", "[eee]", "[eeee]", "[sss]", "[ccc]", "[rrr]", "[zzz]", "[yy]", "[aa]", "[aaa]", "[ii]", "[uu]", "[uuu]", "[uuuu]", "[ddd]", "[ttt]", "[nnn]", "[oo]", "[ooo]", "[ll]", "[EE]", "[EEE]", "[EEEE]", "[SSS]", "[CCC]", "[RRR]", "[ZZZ]", "[YY]", "[AA]", "[AAA]", "[II]", "[UU]", "[UUU]", "[UUUU]", "[DDD]", "[TTT]", "[NNN]", "[OO]", "[OOO]", "[LL]"}
        mCharDiacritic = New String() {"é", "ě", "ë", "š", "č", "ř", "ž", "ý", "á", "ä", "í", "ú", "ů", "ü", "ď", "ť", "ň", "ó", "ö", "ľ", "É", "Ě", "Ë", "Š", "Č", "Ř", "Ž", "Ý", "Á", "Ä", "Í", "Ú", "Ů", "Ü", "Ď", "Ť", "Ň", "Ó", "Ö", "Ľ"}

        For i = 0 To UBound(mChar)
            mText = mText.Replace(mChar(i), mCharDiacritic(i))
        Next i

        Return mText
    End Function
    Public Function GetEnergyValueRecipe(ByVal mIngredients() As Ingredients) As Integer
        Dim i As Integer
        Dim mTotal As Integer = 0
        Dim mCalorie As Double = 0
        ' The ingredient array must have at least one element. Ingredients with empty text add 0.
        For i = 0 To UBound(mIngredients)
            mCalorie = 0
            If mIngredients(i).Text <> "" Then
                ' Looks up the ingredient's energy by exact name in NUTRITION, then scales it by
                ' 4.18 and rounds to a whole number. For example, 100 gives 418 and 2.5 gives 10.
                ' The rounded values are summed into an Integer total.
                mCalorie = mCDbl(SelectSQL("SELECT rEnergy FROM NUTRITION WHERE rName = " & SaveField(mIngredients(i).Text, 0)))
                mCalorie = Math.Round((mCalorie * 4.18), 0)
            End If
            mTotal = mTotal + mCalorie
        Next i
        Return mTotal
    End Function
End Module
