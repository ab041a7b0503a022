Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Module xGlobal
    Public App As SetingsEK
    Public Const WWWAddressEK As String = "http://www.recipes.example"
    ''' <summary>
    ''' Each variable gets its own empty dictionary. InitializeLanguage fills LngTmp for index 0,
    ''' LngTmp2 for index 1 and LngTmp3 for any other index. Lng loads LngTmp lazily while it is
    ''' still empty.
    ''' </summary>
    Public LngTmp, LngTmp2, LngTmp3 As New Dictionary(Of String, String)       'POZOR je zde soucasti i FMain!!

    Public ConnString, ConnString2 As String       'Firebird - zde je to asi zbytecne, jen pro kompatibilitu
    Public ProcesStatusUpdate As ProcesStatus

    ''' <summary>
    ''' This encoding is used for the error log, for INI reads, and for reading the database header
    ''' in PripojeniTabulky.
    ''' </summary>
    Public EncodeWin As System.Text.Encoding = System.Text.Encoding.GetEncoding("windows-1250")

    'elementy k reklame
    Public Banners As String()
    ''' <summary>
    ''' RefreshBanner shows the file at this index and then increments it. Starting at 1 means the
    ''' second file in Banners is shown first, and the index wraps to 0 once it passes the last
    ''' file.
    ''' </summary>
    Public IndexReklam As Integer = 1               'ukazuje se hned bunner 1

    'promene pro DB


    Public Structure FieldHeader
        Dim Name As String
        Dim [Type] As Integer
    End Structure

    ''' <summary>
    ''' App is a module-level Structure, so assignments such as App.Language = ... change the shared
    ''' value in place. No copy is involved.
    ''' </summary>
    Public Structure SetingsEK
        Dim DBPath As String
        Dim Path As String
        Dim PathApplicationData As String
        Dim PathStartup As String
        Dim Language As String
        Dim DataVersion As Integer
        Dim Ekucharka_ID As String
        Dim RunUpdateState As Integer           '0 je spravna Vestava, 1 je starsi verze, 2 je neni databaze
        Dim EKAdmin As Boolean
        Dim Development As Boolean              'true jsem jen na ja, aby se nenahravali, neměnily se, ale nechaly jako mam

        Dim PicturesPath As String
    End Structure

    Public Structure ProcesStatus
        Dim mText As String
        ''' <summary>
        ''' FTimer_Tick reads these fields: mMaxValue of 0 leaves the bar's maximum unchanged, and
        ''' mValue is clamped into range.
        ''' </summary>
        Dim mMaxValue, mValue As Integer
        Dim mClose As Boolean
    End Structure
    Public Update_AccessDB As Boolean      'Pokud je DB access nebo firebird (pro prvni update jednorazova zalezitost)

    ''' <summary>
    ''' An empty mLanguage is resolved from App.Language. When that is also empty, english is chosen
    ''' if english.lng exists and czech otherwise, and the choice is saved to the registry.
    ''' mIndexParameter picks which dictionary receives the result.
    ''' </summary>
    Public Sub InitializeLanguage(mLanguage As String, Optional mIndexParameter As Integer = 0)
        Dim mIndex As Integer
        Dim mText As String

        Dim mLngDict As New Dictionary(Of String, String)

        Try
            'prvni fazi je kontrola, jestli vse je to ok

            If mLanguage = "" Then
                If App.Language = "" Then
                    If File.Exists(App.Path & "\Language\english.lng") Then
                        App.Language = "english"
                    Else
                        App.Language = "czech"
                    End If
                    SetRegistryValue("Language", App.Language)
                End If
                If App.Language = "" Then App.Language = "czech"
                mLanguage = App.Language
            End If
            ' PathApplicationData gets its default here as well, so the module works even when it
            ' runs before FMain_Load has set that value.
            If App.PathApplicationData = "" Then App.PathApplicationData = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\elbeVio"

            mText = My.Computer.FileSystem.ReadAllText(App.Path & "\Language\" & mLanguage & ".lng")

            Dim mRowsArray() As String, mItemsArray() As String
            ' Rows are split on CR LF only, so a file that uses bare LF line ends arrives as a
            ' single row.
            mRowsArray = Split(mText, Chr(13) + Chr(10))

            Dim mRowEnd As Integer = UBound(mRowsArray)
            For mRows As Integer = 0 To mRowEnd
                ' A row has the form "[ID] text". For example, "[ERR00011] Error" gives key
                ' ERR00011 and value Error. Rows without "]" are skipped, and any text after a
                ' second "]" is dropped because only item 1 is read.
                mItemsArray = Split(mRowsArray(mRows), "]")
                If UBound(mItemsArray) > 0 Then
                    ' Right drops the first character (the "["). If the row starts with "]", the
                    ' length is negative, Right throws, and the whole load goes to the Catch.
                    mItemsArray(0) = Right(mItemsArray(0), Len(mItemsArray(0)) - 1)
                    mItemsArray(1) = Trim(mItemsArray(1))
                    mItemsArray(1) = mAddEnterStr(mItemsArray(1))
                    If mItemsArray(0) <> "" And mItemsArray(1) <> "" Then
                        ' Dictionary.Add throws on a repeated ID, so a duplicate key also sends
                        ' the load into the Catch fallback.
                        mLngDict.Add(mItemsArray(0), mItemsArray(1))
                    End If
                End If
            Next
            ' The new dictionary replaces the old one whole. It is not merged, so keys from a
            ' previously loaded language disappear.
            Select Case mIndexParameter
                Case 0
                    LngTmp = mLngDict
                Case 1
                    LngTmp2 = mLngDict
                Case Else
                    LngTmp3 = mLngDict
            End Select
        Catch
            App.Language = "czech"                      'pokud nastane nějaka zablba chyba, tak inicalizuju czech
            ' The recursive call recurses only when the failing language was not czech, so a
            ' broken czech file ends the chain. The call uses the default index 0, so a failure
            ' while loading index 1 or 2 overwrites the primary dictionary.
            If LCase(mLanguage) <> "czech" Then xGlobal.InitializeLanguage(App.Language)    'vivolam funkci rekerzivne
            Err.Clear()
            xGlobal.SetRegistryValue("Language", "czech")
            App.Language = "czech"
        End Try
    End Sub
    ''' <summary>
    ''' A key missing from LngTmp makes Item throw, and the Catch turns that into "". An empty ID
    ''' also returns "" without any lookup.
    ''' </summary>
    Public Function Lng(mIDStr As String) As String
        Dim mString As String = ""
        Try
            If mIDStr <> "" Then
                ' The first call after start loads App.Language into LngTmp if nothing has been
                ' loaded yet.
                If LngTmp.Count = 0 Then xGlobal.InitializeLanguage(App.Language)
                mString = LngTmp.Item(mIDStr)
                If mString = "" Then mString = LngTmp2.Item(mIDStr)
            End If
            Return mString
        Catch ex As Exception
            Return ""
        End Try
    End Function

#Region "Kompatibilita - puvodne access"


#End Region

    ''' <summary>
    ''' Writes the value as a string under HKCU SOFTWARE elbeVio, opening the key with write access
    ''' and creating it when it is missing.
    ''' </summary>
    Public Function SetRegistryValue(mKey As String, mValue As String) As Boolean
        Dim regKey As RegistryKey
        'nejdrive provedu otestovani na key, jestli tu je
        regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\elbeVio", True)

        If regKey Is Nothing Then
            'key neni zalozen -> zalozim ho
            regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\elbeVio")
        End If
        'a ted budu uz zapisovat
        If Not (regKey Is Nothing) Then
            regKey.SetValue(mKey, mValue)
            regKey.Close()
            Return False
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Turns each "#ENTER#" marker into CR LF. For example, "A#ENTER#B" becomes "A", CR LF, "B".
    ''' The CR LF appended after the last piece is removed again by RemoveLastSeparator.
    ''' </summary>
    Public Function mAddEnterStr(mStr As String) As String
        Dim mReturnStr As String = ""
        Dim mTextArray() As String = Split(mStr, "#ENTER#")
        For i = 0 To UBound(mTextArray)
            mReturnStr = mReturnStr & mTextArray(i) & Chr(13) + Chr(10)
        Next
        mReturnStr = RemoveLastSeparator(mReturnStr, Chr(13) + Chr(10))
        Return mReturnStr
    End Function

    'Ve chvile, kdy vkladam text do databaze (celou vetu) a do ni se vkladaji nejake formatovaci znaky, ktere bych v dabazi rad neimel (nebo ne vsude)
    Public Function RemoveLastSeparator(mText As String, mSeparator As String) As String
        Dim mNewText As String = mText
        ' The suffix is compared case-insensitively. On a match the suffix is cut off and both
        ' ends are trimmed; otherwise the text comes back untouched. For example, "a, b, " with ",
        ' " gives "a, b", which is how BackupRemoveDB builds its column and parameter lists.
        If UCase(Right(mText, Len(mSeparator))) = UCase(mSeparator) Then mNewText = Trim(Left(mText, Len(mText) - Len(mSeparator)))
        Return mNewText
    End Function
    ''' <summary>
    ''' Returns the rest of the first line that starts with mParam (case-insensitive), skipping one
    ''' separator character. For example, "Name=x" with "Name" gives "x". Because it is a prefix
    ''' match, an earlier line such as "NameLong=y" would match first.
    ''' </summary>
    Public Function GetINIFile(mFileName As String, mParam As String, Optional mDefaulValue As String = "") As String
        Dim mFileString As String = ""
        Dim mStr As String
        Dim mi As Long
        mStr = My.Computer.FileSystem.ReadAllText(mFileName, EncodeWin)
        Dim ArrayString() As String = Split(mStr, Chr(13) + Chr(10))
        For mi = 0 To UBound(ArrayString)
            If UCase(Left(ArrayString(mi), Len(mParam))) = UCase(mParam) Then
                mFileString = Right(ArrayString(mi), Len(ArrayString(mi)) - (Len(mParam) + 1))
                Exit For
            End If
        Next
        ' A matched key with an empty value is treated the same as a missing key and returns
        ' mDefaulValue.
        If mFileString = "" Then mFileString = mDefaulValue
        Return mFileString
    End Function
    ''' <summary>
    ''' Returns only the suffix, not the full name. For example, if -001 and -002 exist, the loop
    ''' stops at 3 and returns "-003". Probing stops at the first gap, so if -001 is missing the
    ''' result is "-001" even when -002 exists.
    ''' </summary>
    Public Function FindFreeFileNumber(mFile As String, mFileSuffix As String) As String
        Dim i As Integer
        If System.IO.File.Exists(mFile & "-001" & mFileSuffix) Then
            i = 2
            Do While System.IO.File.Exists(mFile & "-" & DoplnZnak(i, "0", 3) & mFileSuffix)
                i = i + 1
            Loop
            FindFreeFileNumber = "-" & DoplnZnak(i, "0", 3)
        Else
            FindFreeFileNumber = "-001"
        End If
    End Function
    ''' <summary>
    ''' Left-pads with mDoplnText until the length reaches mPocet. For example, ("7","0",3) gives
    ''' "007", and text already that long or longer is returned unchanged.
    ''' </summary>
    Public Function DoplnZnak(mText As String, mDoplnText As String, mPocet As Integer) As String
        Dim mNewText As String = mText
        Do Until Len(mNewText) >= mPocet
            mNewText = mDoplnText & mNewText
        Loop
        Return mNewText
    End Function
    ''' <summary>
    ''' Copies only the top-level files of mSource, skipping names that already exist in
    ''' mDestination. It returns False when either folder is missing or any copy throws; files
    ''' copied before the failure stay in place.
    ''' </summary>
    Public Function mCopyFiles(mSource As String, mDestination As String) As Boolean
        Dim mFileArray() As String
        Dim i As Double
        Dim mReturnValue As Boolean = True
        Try
            If Directory.Exists(mSource) And Directory.Exists(mDestination) Then
                mFileArray = Directory.GetFiles(mSource)
                For i = 0 To UBound(mFileArray)
                    If Not File.Exists(mDestination & "\" & mFileSuck(mFileArray(i))) Then
                        File.Copy(mFileArray(i), mDestination & "\" & mFileSuck(mFileArray(i)))
                    End If
                Next
            Else
                mReturnValue = False
            End If
        Catch ex As Exception
            mReturnValue = False
        End Try
        Return mReturnValue
    End Function
    Public Function mFileSuck(mPathFile As String) As String
        Dim mSuckFilename As String = mPathFile
        If mPathFile <> "" Then
            Dim mArray() As String = Split(mPathFile, "\")
            ' Returns the text after the last backslash. For example, "C:\a\b.txt" gives "b.txt",
            ' and a path ending in "\" gives "".
            mSuckFilename = mArray(UBound(mArray))
        End If
        Return mSuckFilename
    End Function

    'vymaže obsah daného adresáře, pokud adreesář neexistuje, tak ho vytvoří
    Public Sub ClearDirectory(mPathDirectory As String)
        Dim mDirectories() As String
        Dim i, j As Integer
        ' Because of On Error Resume Next, every failing step below is skipped silently and the
        ' routine never throws.
        On Error Resume Next
        If Right(mPathDirectory, 1) <> "\" Then mPathDirectory = mPathDirectory & "\"
        ' The recursive delete usually removes everything, and the folder is then recreated empty.
        ' The Else branch runs only when the folder survives, for example because a file is
        ' locked. It then removes subfolders two levels deep, except .svn, but leaves files
        ' directly in the folder.
        Directory.Delete(mPathDirectory, True)
        If Not Directory.Exists(mPathDirectory) Then
            xGlobal.CreateAdresar(mPathDirectory)
        Else
            mDirectories = Directory.GetDirectories(mPathDirectory)
            For i = 0 To UBound(mDirectories)
                If mFileSuck(mDirectories(i)) <> ".svn" Then
                    Kill(mDirectories(i) & "\*.*")
                    Dim mSubDirectories() As String = Directory.GetDirectories(mDirectories(i))
                    For j = 0 To UBound(mSubDirectories)
                        Kill(mSubDirectories(j) & "\*.*")
                        Directory.Delete(mSubDirectories(j))
                    Next
                    Directory.Delete(mDirectories(i))
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Directory.CreateDirectory also creates missing parent folders. Errors are swallowed, so
    ''' callers such as FStart_Click only find out later, when they write into the folder.
    ''' </summary>
    Public Sub CreateAdresar(ByVal Adresar As String)
        Try
            If Not Directory.Exists(Adresar) Then
                Directory.CreateDirectory(Adresar)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub WriteErrorLog(mErrorText As String)
        Dim FileErrorLog As String
        FileErrorLog = "" & vbCrLf & "=====================================" & vbCrLf & Now & vbCrLf & mErrorText
        ' Appends a separator line, the current time and the text to errorlog.log in
        ' PathApplicationData. This call has no Try, so a write failure reaches the caller.
        My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\errorlog.log", FileErrorLog, True, EncodeWin)
    End Sub
    Public Function ReplacedString(mString As String, mOldChar As String, mNewChar As String) As String
        Dim mNewString As String = mString
        Dim i As Double
        ' Replaces every occurrence by searching again from position 1 after each change. For
        ' example, ("a¯b","¯","'") gives "a'b".
        Do While InStr(1, mNewString, mOldChar) <> 0
            i = InStr(1, mNewString, mOldChar)
            mNewString = Left(mNewString, i - 1) & mNewChar & Right(mNewString, Len(mNewString) - (i + (Len(mOldChar) - 1)))
        Loop
        Return mNewString
    End Function

    'Provede pokud mozno vraci "OK", pokud chyba, tak chybove hlaseni
    Public Function ExecuteSQL(mSQLText As String, Optional mSecondDatabaze As Boolean = False) As String
        Dim mResultText As String = "OK"
        Try
            ' mSecondDatabaze chooses the second Firebird connection. On an exception the result
            ' becomes "ERROR", the description, a line break and the SQL, so callers test the text
            ' instead of catching.
            If mSecondDatabaze Then
                mResultText = Firebird.ExecuteSQLStmt2(mSQLText, False)
            Else
                mResultText = Firebird.ExecuteSQLStmt(mSQLText, False)
            End If
        Catch
            If Err.Number <> 0 Then                         'nastane-li jiny vyjimecny stav, nez ze vyhovuje zadane vyjimce
                mResultText = "ERROR " & Err.Description & vbCrLf & mSQLText
                Err.Clear()
            End If
        End Try
        Return mResultText
    End Function
    Public Function eDateToInteger(Hodnota As Date) As Integer
        ' Counts days from 1.1.1900 and adds 2, so 1.1.1900 gives 2 and 3.1.1900 gives 4. The
        ' string returned by CStr is converted back to Integer on return.
        Return CStr(DateDiff(DateInterval.Day, CDate("1.1.1900"), Hodnota) + 2)         'protoze v DB mam 1.1.1900 jako cislo 2

    End Function
    ''' <summary>
    ''' Returns the first column of the first row as text, with "¯" turned into "'". No rows gives
    ''' "" and a failing query gives "ERROR". The connection opens before the Try, so a bad
    ''' connection string or file reaches the caller as an exception.
    ''' </summary>
    Public Function SelectSQL_Access(mSQLText As String, Optional mDatabaze As String = "") As String
        Dim da As OleDbDataAdapter = New OleDbDataAdapter      'pouzivame pri neco vybirajicich prikazech (select)
        If mDatabaze = "" Then mDatabaze = xGlobal.ConnString
        Dim mSQLTextX As String = mSQLText
        Dim mSpojitSel As String = ""
        Dim spojeni As OleDbConnection
        spojeni = New OleDbConnection(mDatabaze)
        spojeni.Open()
        Dim dsVyber As New DataSet
        Dim sqlcommand As OleDbDataAdapter = New OleDbDataAdapter()

        Try

            sqlcommand.SelectCommand = New OleDbCommand(mSQLTextX, spojeni)
            sqlcommand.Fill(dsVyber)


            If (dsVyber.Tables(0).Rows.Count > 0) Then
                mSpojitSel = ReplacedString(dsVyber.Tables(0).Rows(0).Item(0).ToString, "¯", "'")
            Else
                mSpojitSel = ""
            End If

            dsVyber.Dispose()
            sqlcommand.Dispose()
            spojeni.Close()

            da.Dispose()

        Catch
            If Err.Number <> 0 Then 'nastane-li jiny vyjimecny stav, nez ze vyhovuje zadane vyjimce

                mSpojitSel = "ERROR"
                Err.Clear()
            End If

            dsVyber.Dispose()
            sqlcommand.Dispose()
            spojeni.Close()
            da.Dispose()

        End Try

        Return mSpojitSel
    End Function

    Public Function GetRegistryValue(mKey As String, Optional DefaultValue As String = "") As String
        Dim defaultStr As String
        Dim regKey As RegistryKey
        'nejdrive provedu otestovani na key, jestli tu je
        regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\elbeVio", True)

        If regKey Is Nothing Then
            'key neni zalozen -> zalozim ho
            regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\elbeVio")
        End If
        'a ted pokracuju ve cteni
        If Not (regKey Is Nothing) Then
            ' A missing value and a value stored as "" both come back as "", and the next lines
            ' replace either with DefaultValue.
            defaultStr = CStr(regKey.GetValue(mKey, ""))
            regKey.Close()
        Else
            defaultStr = ""
        End If
        If defaultStr = "" Then defaultStr = DefaultValue
        Return defaultStr
    End Function
    ''' <summary>
    ''' The codes match the mTyp codes of SaveField: numeric types give 1, String 0, Boolean 2 and
    ''' Date 3. Any other type also gives 0 through the initial value.
    ''' </summary>
    Public Function mTypeToInt(mTyp As Type) As Integer
        Dim mReturnText As Integer = 0
        If mTyp Is GetType(Int32) Or mTyp Is GetType(Double) Or mTyp Is GetType(Int64) Or mTyp Is GetType(Int16) Or mTyp Is GetType(Integer) Or mTyp Is GetType(Decimal) Then
            mReturnText = 1
        ElseIf mTyp Is GetType(String) Then
            mReturnText = 0
        ElseIf mTyp Is GetType(Boolean) Then
            mReturnText = 2
        ElseIf mTyp Is GetType(Date) Then
            mReturnText = 3
        End If
        Return mReturnText
    End Function
    ''' <summary>
    ''' Builds an SQL literal from the text for the given code. Codes 0 and 5 give NULL for blank
    ''' input, code 4 gives '' for Access, and an unknown code gives NULL.
    ''' </summary>
    Public Function SaveField(mValue As String, mTyp As Integer) As String
        Dim mSaveStr As String = "NULL"
        If mTyp = 0 Then            'ukládani jako string pro firebird
            If Trim(mValue) = "" Then
                mSaveStr = "NULL"
            Else
                ' CleanString has already turned every apostrophe into ´, so the value cannot end
                ' the quoted literal early.
                mSaveStr = "'" & CleanString(mValue) & "'"                  'tohle je pro UNICODE, access jen obsluhuje ANSI
            End If

        ElseIf mTyp = 1 Then            'ukládaní jako INT
            ' Numbers keep their text, with a decimal comma switched to a dot: "3,5" becomes 3.5.
            ' Blank or non-numeric input is stored as 0.
            If mValue = "" Or Not IsNumeric(mValue) Then
                mSaveStr = "0"
            Else
                mSaveStr = ReplacedString(mValue, ",", ".")
            End If
        ElseIf mTyp = 2 Then            'ukládaní jako BOOLEAN
            ' Only "0"/"false" and "1"/"true", in any case, are recognised. Any other text is
            ' stored as 0.
            If mValue = "0" Or UCase(mValue) = "FALSE" Then
                mSaveStr = "0"
            ElseIf mValue = "1" Or UCase(mValue) = "TRUE" Then
                mSaveStr = "1"
            Else
                mSaveStr = "0"
            End If
        ElseIf mTyp = 3 Then            'ukládaní jako datum
            ' Dates are stored as day numbers from eDateToInteger. Text that is not a date is
            ' stored as today.
            If IsDate(mValue) Then
                mSaveStr = eDateToInteger(mValue)
            Else
                mSaveStr = eDateToInteger(CDate(CStr(Now)))
            End If
        ElseIf mTyp = 4 Then            'ukládaní jako string pro ACCESS
            If Trim(mValue) = "" Then
                mSaveStr = "''"
            Else
                mSaveStr = "'" & CleanString(mValue) & "'"                  'tohle je pro UNICODE, access jen obsluhuje ANSI
            End If

        ElseIf mTyp = 5 Then            'ukládaní pro string podobny pro string, ale ktery má řetezec navic jeste orezany chr(13) a hnak 44
            If Trim(mValue) = "" Then
                mSaveStr = "NULL"
            Else
                ' The tag variant also lowercases and tidies a comma list. For example, " Soup ,
                ' ,Fast" becomes 'soup,fast'.
                mSaveStr = "'" & (CleanTagString(CleanString(mValue))) & "'"                  'tohle je pro UNICODE, access jen obsluhuje ANSI
            End If

        End If
        Return mSaveStr
    End Function
    Public Function SaveFieldDB(mValue As String, mTyp As Type) As String
        ' A .NET type is mapped to a SaveField code. Unlike mTypeToInt, an unlisted type falls
        ' through to the numeric code 1 instead of string.
        If mTyp Is GetType(Int32) Or mTyp Is GetType(Double) Or mTyp Is GetType(Int64) Or mTyp Is GetType(Int16) Or mTyp Is GetType(Integer) Or mTyp Is GetType(Decimal) Then
            Return SaveField(mValue, 1)
        ElseIf mTyp Is GetType(String) Then
            Return SaveField(mValue, 0)
        ElseIf mTyp Is GetType(Boolean) Then
            Return SaveField(mValue, 2)
        ElseIf mTyp Is GetType(Date) Then
            Return SaveField(mValue, 3)
        End If
        Return SaveField(mValue, 1)
    End Function
    ''' <summary>
    ''' Strips trailing and leading spaces, CR and LF, then replaces each apostrophe with ´. For
    ''' example, " it's" followed by CR LF becomes "it´s". Tabs are left as they are.
    ''' </summary>
    Public Function CleanString(StrText As String) As String
        Dim Test As String, Test1 As Double
        Test = RTrim(StrText)
        If Test <> "" Then
            Do While Right$(Test, 1) = " " Or Right$(Test, 1) = vbCr Or Right$(Test, 1) = vbLf
                Test = Left$(Test, Len(Test) - 1)
            Loop
            Do While Left$(Test, 1) = " " Or Left$(Test, 1) = vbCr Or Left$(Test, 1) = vbLf
                Test = Right$(Test, Len(Test) - 1)
            Loop
            Do While InStr(1, Test, "'") <> 0
                Test1 = InStr(1, Test, "'")
                Test = Left$(Test, Test1 - 1) & "´" & Right(Test, Len(Test) - Test1)
            Loop
        End If
        CleanString = Trim(Test)
    End Function
    ''' <summary>
    ''' Lowercases the text, splits it on commas, trims each part and drops empty parts, then
    ''' rejoins with bare commas. For example, "A, ,b" gives "a,b".
    ''' </summary>
    Public Function CleanTagString(mText As String) As String

        Dim mReturnText As String = ""
        Dim mTextArray() As String
        mReturnText = ""
        If mText <> "" Then
            mTextArray = Split(LCase(mText), ",")
            For i = 0 To UBound(mTextArray)
                mTextArray(i) = Trim(mTextArray(i))
                If mTextArray(i) <> "" Then
                    If mReturnText <> "" Then mReturnText = mReturnText & ","
                    mReturnText = mReturnText & mTextArray(i)
                End If
            Next
        End If

        Return mReturnText

    End Function
    ''' <summary>
    ''' The setting name has its apostrophes doubled before it goes into the SQL. A stored empty
    ''' value and a failed query both return mDefaultValue.
    ''' </summary>
    Public Function NactiNastaveni(mField As String, mDefaultValue As String) As String
        Dim mValue As String = Firebird.SelectSQL("Select ValueN FROM Settings WHERE NameN='" & Replace(mField, "'", "''") & "'")
        If mValue = "" Or mValue = "ERROR" Then
            Return mDefaultValue
        Else
            Return mValue
        End If
    End Function

    'meni RTF texty v kategoriich na chvile, kdy jsem neprovedl lokalizaci
    Public Sub ChangeTextDBCategory()
        Dim mArray As String(,)
        ' The array is indexed column first, then row: (0,i) is rID and (1,i) is rCategory. That
        ' is why the loop runs over dimension 2.
        mArray = Firebird.SelectSQLArrayExpanded("SELECT rID, rCategory FROM Category WHERE rCategory is not NULL")
        For i = 0 To UBound(mArray, 2)
            ' rCategory holds a language ID, and rCategoryText gets its translation with
            ' apostrophes doubled. An unknown ID makes Lng return "", so the text becomes empty.
            ' Rows with an empty rID are skipped.
            If mArray(0, i) <> "" Then ExecuteSQL("UPDATE Category SET rCategoryText = '" & Replace(xGlobal.Lng(mArray(1, i)), "'", "''") & "' WHERE rID = " & mArray(0, i))
        Next
        mArray = Firebird.SelectSQLArrayExpanded("SELECT rID, rCategory FROM CategoryMenu WHERE rCategory is not NULL")
        For i = 0 To UBound(mArray, 2)
            If mArray(0, i) <> "" Then ExecuteSQL("UPDATE CategoryMenu SET rCategoryText = '" & Replace(xGlobal.Lng(mArray(1, i)), "'", "''") & "' WHERE rID = " & mArray(0, i))
        Next
    End Sub
    ''' <summary>
    ''' Two layers are applied: Encrypt produces Base64 ciphertext, then MyCodeText swaps each
    ''' character through NKCode_zn.
    ''' </summary>
    Public Function mNKCode(mText As String) As String
        Dim mNewText As String

        mNewText = Encrypt(mText, "<ENCRYPTION_KEY>")
        mNewText = MyCodeText(mNewText)
        Return mNewText
    End Function
    Public Function MyCodeText(mText As String) As String
        Dim mNewStr As String = ""
        For i = 1 To Len(mText)
            mNewStr = mNewStr & NKCode_zn(Mid(mText, i, 1))
        Next
        Return mNewStr
    End Function
    ''' <summary>
    ''' The key is the MD5 hash of the key text, 16 bytes, which TripleDES accepts as a two-part
    ''' key. ECB mode is used. Input goes through ASCII, so any non-ASCII character becomes "?"
    ''' before encryption. The shared DES provider is reconfigured on every call.
    ''' </summary>
    Public Function Encrypt(stringToEncrypt As String, key As String) As String
        DES.Key = MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim buffer As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
        Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))
    End Function
    ''' <summary>
    ''' Looks up the character's position in mOriginIndex and returns the character at the same
    ''' position in mCode. Characters not in the list, such as Base64's "+", "/" and "=", come back
    ''' unchanged.
    ''' </summary>
    Public Function NKCode_zn(mZnak As String) As String

        Dim mCode() As String = Split("g,l,r,i,x,e,c,o,a,k,d,w,h,j,z,b,p,m,s,v,u,n,t,f,q,y,ť,ů,é,ľ,á,ď,š,ú,ý,ř,ě,ž,ň,č,í,G,L,R,I,X,E,C,O,A,K,D,W,H,J,Z,Y,V,P,S,U,F,B,T,M,Q,N,Ť,Ů,Ř,Í,Á,É,Š,Ň,Ý,Ě,Ú,Ž,Ľ,Č,Ď,8,3,9,0,1,7,2,4,6,5", ",")
        Dim mNewStr As String

        Dim mOriginIndex() As String = Split("q,w,e,r,t,z,u,i,o,p,a,s,d,f,g,h,j,k,l,y,x,c,v,b,n,m,ě,š,č,ř,ž,ý,á,í,é,ď,ť,ň,ú,ů,ľ,Q,W,E,R,T,Z,U,I,O,P,A,S,D,F,G,H,J,K,L,Y,X,C,V,B,N,M,Ě,Š,Č,Ř,Ž,Ý,Á,Í,É,Ď,Ť,Ň,Ú,Ů,Ľ,1,2,3,4,5,6,7,8,9,0", ",")
        mNewStr = mZnak
        For i = 0 To UBound(mOriginIndex)
            ' The comparison is ordinal and case-sensitive, and the first match wins.
            If mOriginIndex(i) = mZnak Then
                mNewStr = mCode(i)
                Exit For
            End If
        Next
        Return mNewStr

    End Function

    Private DES As New TripleDESCryptoServiceProvider
    Private MD5 As New MD5CryptoServiceProvider
    ''' <summary>
    ''' Hashes the ASCII bytes of the text, so non-ASCII characters collapse to "?" before hashing,
    ''' just as they do in Encrypt.
    ''' </summary>
    Public Function MD5Hash(value As String) As Byte()
        Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))
    End Function
    ''' <summary>
    ''' Updates the bar and pumps the message queue so FMain repaints during long loops such as
    ''' BackupRemoveDB. Aktual must not exceed FProgress.Maximum, which is why that routine sets
    ''' Maximum before its loop.
    ''' </summary>
    Public Sub InfoRepainted(Aktual As Integer)
        With FMain
            .FProgress.Value = Aktual
            FMain.Invalidate()
            System.Windows.Forms.Application.DoEvents()
        End With

    End Sub
    ''' <summary>
    ''' Returns False only when an exception is thrown or opening the database fails. RunUpdateState
    ''' becomes 0 when the database is current, 1 when it needs converting, and 2 when there is no
    ''' database.
    ''' </summary>
    Public Function PripojeniTabulky() As Boolean
        Dim mConntStr As String
        PripojeniTabulky = True
        App.RunUpdateState = 0

        'Zjisteni databaze a test spravnosti
        Try

            If App.EKAdmin = True Then
                ' In admin mode NK_data.dnk beside the program is used, and every check below is
                ' skipped.
                Firebird.Database = App.Path & "\NK_data.dnk"

            Else
                If File.Exists(App.DBPath) = True Then
                    Firebird.Database = App.DBPath
                    If Firebird.OpenSQLConnection("", False) Then
                        If Not xUpdateDatabase.IsUpdatedDatabase Then
                            App.RunUpdateState = 1
                        End If
                    Else
                        Select Case DBErrorCode
                            Case 335544344                  'to je chyba pripojení
                                MsgBox(Lng("DAT00031") & ": " & Firebird.Database & vbCrLf & vbCrLf & DBErrorText & vbCrLf & vbCrLf & Lng("DAT00032") & "." & vbCrLf & vbCrLf & Lng("ERR00028") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                                Application.Exit()
                            Case 335544323              'Spatný verze DB -> spatny typ databaze
                                mConntStr = ""
                                ' The file's opening text is read to tell an Access file, which
                                ' starts with "Standard Jet DB", apart from any other file that
                                ' Firebird rejects as the wrong type.
                                mConntStr = My.Computer.FileSystem.ReadAllText(Firebird.Database, EncodeWin)
                                mConntStr = Left(mConntStr, 19)
                                If InStr(mConntStr, "Standard Jet DB") > 0 Then
                                    MsgBox(Lng("DAT00026") & "!" & vbCrLf & vbCrLf & DBErrorText & vbCrLf & vbCrLf & Lng("GLO00034") & ": " & vbCrLf & Lng("DAT00027") & "." & vbCrLf & vbCrLf & Lng("ERR00028") & ".", MsgBoxStyle.Critical, Lng("DAT00014"))
                                    Application.Exit()
                                Else
                                    MsgBox(Lng("DAT00033") & ": " & Firebird.Database & vbCrLf & vbCrLf & DBErrorText & vbCrLf & vbCrLf & Lng("GLO00034") & ": " & vbCrLf & Lng("DAT00034") & "." & vbCrLf & vbCrLf & Lng("ERR00028") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                                    Application.Exit()
                                End If

                            Case 335544352              'k databazi nema prava
                                MsgBox(Lng("DAT00036") & ": " & Firebird.Database & vbCrLf & vbCrLf & DBErrorText & vbCrLf & vbCrLf & Lng("GLO00034") & ": " & vbCrLf & Lng("DAT00037") & "." & vbCrLf & vbCrLf & Lng("ERR00028") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                                Application.Exit()

                            Case Else
                                MsgBox(Lng("DAT00035") & ": " & Firebird.Database & vbCrLf & vbCrLf & DBErrorText & vbCrLf & "(" & DBErrorCode & ")" & vbCrLf & vbCrLf & Lng("GLO00034") & ": " & vbCrLf & Lng("GLO00035") & "." & vbCrLf & vbCrLf & Lng("ERR00028") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                                Application.Exit()
                        End Select
                        PripojeniTabulky = False
                    End If
                Else
                    ' With no database in the data folder, a data.dnk beside the program marks the
                    ' state as needing conversion. Otherwise the program must create a new one.
                    If System.IO.File.Exists(App.Path & "\data.dnk") = True Then
                        App.RunUpdateState = 1
                    Else
                        App.RunUpdateState = 2          'Program nema DB, tak se musí postarat o novou -> mala maturita
                    End If
                End If
            End If

            ' A connection is left open only when the database is current. Firebird.Database is
            ' non-empty in admin mode or when the file was found.
            If Firebird.Database <> "" And App.RunUpdateState = 0 Then
                Firebird.OpenSQLConnection("", False)
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Switches FMain into backup and restore mode with Backup preselected. FPathText starts at the
    ''' Backup folder with a trailing backslash, which Button1_Click and FStart_Click then read.
    ''' </summary>
    Public Sub mBackupRestorePrepare()
        FMain.FCaption.Text = Lng("DAT00041")
        FMain.Label2.Text = Lng("DTB00007") & ":"
        FMain.Label2.Visible = True

        FMain.FBackupRadio.Text = Lng("SET00062")
        FMain.FBackupRadio.Visible = True
        FMain.FBackupRadio.Checked = True


        FMain.FRestoreRadio.Text = Lng("SET00099")
        FMain.FRestoreRadio.Visible = True


        FMain.FStart.Text = Lng("DTB00009")
        FMain.FStart.Visible = True
        FMain.FPathText.Visible = True

        FMain.Button1.Text = Lng("DTB00008")
        FMain.Button1.Visible = True

        FMain.FStart.Visible = True

        FMain.FPathText.Text = App.PathApplicationData & "\Data\Backup\"
    End Sub
    ''' <summary>
    ''' Works on a copy in Temp\~2, so the source file is never changed. Returns the extraction
    ''' folder with a trailing backslash, or "" after logging any failure. mUnzipPath is relative to
    ''' PathApplicationData.
    ''' </summary>
    Public Function eUnZipFile(mZipPath As String, Optional mUnzipPath As String = "\Temp\~3",
                               Optional NoDiacriticPassword As Boolean = True) As String
        eUnZipFile = ""

        Dim i As Integer
        Dim mFilesZip() As String
        Dim mNewZipFile As String
        Dim mExtractDir() As String
        Dim fz As ICSharpCode.SharpZipLib.Zip.FastZip = New ICSharpCode.SharpZipLib.Zip.FastZip

        Try
            xGlobal.ClearDirectory(App.PathApplicationData & mUnzipPath)
            xGlobal.ClearDirectory(App.PathApplicationData & "\Temp\~2")

            mNewZipFile = App.PathApplicationData & "\Temp\~2\" & mFileSuck(mZipPath)
            File.Copy(mZipPath, mNewZipFile, True)
            ' eUnCodeZip puts back the "PK" signature that eCodeZip replaced, and the zip library
            ' can only open the file after that.
            xGlobal.eUnCodeZip(mNewZipFile)
            If NoDiacriticPassword Then
                fz.Password = "<ZIP_PASSWORD>"
            Else
                fz.Password = "<ZIP_PASSWORD_2>"
            End If
            fz.RestoreAttributesOnExtract = False
            fz.RestoreDateTimeOnExtract = True
            fz.CreateEmptyDirectories = True
            mFilesZip = Split("ecd;jpg;gif;bmp;jpeg;tif;reg;log;dnk", ";")


            mExtractDir = Split(";Author;Ingredient;Main;SendRecipes;NewRecipes", ";")
            ' Every entry is checked before anything is extracted. An entry that resolves outside
            ' the target folder throws, and the Catch returns "" with nothing written.
            CheckZipEntriesInside(mNewZipFile, App.PathApplicationData & mUnzipPath & "\")
            For i = 0 To UBound(mFilesZip)
                ' Each filter in mFilesZip gets its own ExtractZip pass over the same archive.
                fz.ExtractZip(mNewZipFile, App.PathApplicationData & mUnzipPath & "\", mFilesZip(i))
            Next

            xGlobal.ClearDirectory(App.PathApplicationData & "\Temp\~2")
            eUnZipFile = App.PathApplicationData & mUnzipPath & "\"

        Catch ex As Exception
            xGlobal.WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            eUnZipFile = ""
        End Try

    End Function

    Private Sub CheckZipEntriesInside(mZipFile As String, mTargetDir As String)
        ' The trailing separator makes the prefix test exact, so a sibling folder such as "~3x"
        ' does not count as inside "~3". For example, an entry "../a.jpg" resolves to the parent
        ' folder and throws. The comparison ignores case.
        Dim mBase As String = Path.GetFullPath(mTargetDir)
        If Not mBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then mBase = mBase & Path.DirectorySeparatorChar
        Using zf As New ZipFile(mZipFile)
            For Each entry As ZipEntry In zf
                Dim mTarget As String = Path.GetFullPath(Path.Combine(mBase, entry.Name.Replace("/"c, Path.DirectorySeparatorChar)))
                If Not mTarget.StartsWith(mBase, StringComparison.OrdinalIgnoreCase) Then
                    Throw New InvalidDataException("Zip entry outside target folder: " & entry.Name)
                End If
            Next
        End Using
    End Sub

    'Dekomprimace ZIP souboru
    'vlastní komprimační činnost
    Sub eUnCodeZip(ByVal Soubor As String)
        Dim V As String
        Dim F As Short = CShort(FreeFile())

        FileOpen(F, Soubor, OpenMode.Binary)

        V = Space(2)
        ' Reads the first two bytes and rewrites them only when they are "EC". Any other file is
        ' left byte for byte as it was.
        FileGet(F, V, 1, False)

        If V = "EC" Then
            V = "PK"
            FilePut(F, V, 1, False)
        End If

        FileClose(F)
    End Sub

    ''' <summary>
    ''' Numeric text goes through CInt, which rounds half to even ("2.5" gives 2), and "True" gives
    ''' 1. Any other text gives 0, and negative results are clamped to 0, so "-5" gives 0.
    ''' </summary>
    Public Function mCIntPlus(mValue As String) As Integer
        Dim mReturnValue As Integer
        If IsNumeric(mValue) Then
            mReturnValue = CInt(mValue)
        Else
            If mValue = "False" Then
                mReturnValue = 0
            ElseIf mValue = "True" Then
                mReturnValue = 1
            Else
                mReturnValue = 0
            End If
        End If
        If mReturnValue < 0 Then mReturnValue = 0
        Return mReturnValue
    End Function

    'Soubor musí existovat, protože složka nemusí mít výchozí hodnotu uloženou (nemusí existovat soubor tip_zmena.cfg) 
    'při instalaci se z a. takový soubor vytvoří,,, další možnost je vytvořit a potom udělat zkušebku
    'proto je zvolena metoda zkusebního zapisu (pokud by program vytváril soubor, tak může nastat chyba pro player s právy, kdy soubor chtěl vytvořit bez administrátorský práv.. a nemohl ho vytvořit, tak by pak nastala chybna situace. třetí možnost je kontrola po instalaci (nastavení práv), ale to je zbytecne, ale ten soubor tam prece musim preci vložit.. jiny je vytvorit busi-cu v destinaci) (U firebird je takovy problem .. musím provést právě instalci a kontrolu).. zadne dalsi moznosti istalaceni neexistuji.. do databaze je to co chci dat.. do file nikoli
    Public Function IsAccesToWriteDirectory(mPathDirectory As String) As Boolean
        ' Writes, appends to and then deletes ~test.tmp in the folder; any exception along the way
        ' means the folder is not writable. An existing ~test.tmp is deleted first.
        Dim mPathFile As String = mPathDirectory & "\~test.tmp"
        Dim mReturn As Boolean = True
        Try
            If File.Exists(mPathFile) Then File.Delete(mPathFile)
            My.Computer.FileSystem.WriteAllText(mPathFile, "1", False, EncodeWin)
            My.Computer.FileSystem.WriteAllText(mPathFile, "2", True, EncodeWin)
            If File.Exists(mPathFile) Then
                File.Delete(mPathFile)
            Else
                mReturn = False
            End If
        Catch ex As Exception
            mReturn = False
        End Try
        Return mReturn
    End Function

    'procedura zjisti datový typ boolean (string true,tru,false,fals), pokud neplatí, pak zda je to cislo, pokud je to cislo, tak vraci boolean podle procedury mCIntPlus
    'vrací false, pokud mValue je null (není), nebo jaký jiný stav
    Public Function mCBool(mValue As String) As Boolean
        Dim mReturnValue As Boolean = False
        ' Only "1" or "true" in any case give True. Values such as "2", "tru" or "yes" give False.
        If mValue = "1" Or LCase(mValue) = "true" Then mReturnValue = True
        Return mReturnValue
    End Function

    'Komprimace ZIP souboru
    Public Function eZipFile(mDirectoryPathCompress As String, mZipName As String, Optional NoDiacriticPassword As Boolean = True) As String
        Dim fz As ICSharpCode.SharpZipLib.Zip.FastZip = New ICSharpCode.SharpZipLib.Zip.FastZip
        eZipFile = ""
        'pokud existuji data v adresari, musi se smazat
        If Dir(App.PathApplicationData & "\Temp\~3\*.*") <> "" Then Kill(App.PathApplicationData & "\Temp\~3\*.*")
        fz.CreateEmptyDirectories = True
        If Right(mDirectoryPathCompress, 1) <> "\" Then mDirectoryPathCompress = mDirectoryPathCompress & "\"
        If NoDiacriticPassword Then
            fz.Password = "<ZIP_PASSWORD>"
        Else
            fz.Password = "<ZIP_PASSWORD_2>"
        End If


        ' The folder is zipped recursively with no file or directory filter.
        fz.CreateZip(App.PathApplicationData & "\Temp\~3\" & mZipName, mDirectoryPathCompress, True, "", "")

        ' Dir returns the first file in ~3, and after the cleanup above that can only be the new
        ' archive. The path is returned only if the archive is still found after being marked.
        If Dir(App.PathApplicationData & "\Temp\~3\") = mZipName Then
            eCodeZip(App.PathApplicationData & "\Temp\~3\" & mZipName)
            If Dir(App.PathApplicationData & "\Temp\~3\") = mZipName Then eZipFile = App.PathApplicationData & "\Temp\~3\" & mZipName
        End If
    End Function
    'Za skutečný zip se nepovažuje ten, který má v názvu EC
    'vlastní komprimační činnost
    Sub eCodeZip(ByVal Soubor As String)
        Dim V As String
        Dim F As Short = CShort(FreeFile())

        FileOpen(F, Soubor, OpenMode.Binary)

        V = "EC"
        FilePut(F, V, 1, False)
        FileClose(F)
    End Sub
    Public Sub SetPermition()
        Dim mIOPermission As FileIOPermission
        mIOPermission = New FileIOPermission(FileIOPermissionAccess.AllAccess, App.DBPath)
    End Sub
    Public Sub StartShowReklam()
        FMain.PictureBox1.Visible = True
        FMain.FTimerReklam.Enabled = True
    End Sub
    Public Sub StopShowReklam()
        FMain.PictureBox1.Visible = False
        FMain.FTimerReklam.Enabled = False
    End Sub
    ''' <summary>
    ''' Collects tip*.jpg from Html\Pictures under the program folder, in the order GetFiles returns
    ''' them.
    ''' </summary>
    Public Sub LoadBanners()
        Dim mFilter As String = "tip*.jpg"
        Banners = IO.Directory.GetFiles(App.Path & "\Html\Pictures", mFilter)
    End Sub

    Sub RefreshBanner()
        Try
            ' Banners load lazily on the first tick. An empty list makes Banners(0) throw, and the
            ' empty Catch swallows it, so nothing is shown.
            If Banners Is Nothing Then LoadBanners()
            If (IndexReklam > UBound(Banners)) Then
                IndexReklam = 0
            End If
            ' Backslashes are swapped for the platform separator, so the stored paths also work
            ' where "/" is the separator.
            FMain.PictureBox1.Image = System.Drawing.Image.FromFile(Replace(Banners(IndexReklam), "\", IO.Path.DirectorySeparatorChar))
            ' Mono's libgdiplus paints no 24-bit picture (a .jpg) that fills its box; a 32-bit copy it paints.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then FMain.PictureBox1.Image = New System.Drawing.Bitmap(FMain.PictureBox1.Image)
            ' The index advances only after the image has loaded. A file that fails to load is
            ' therefore retried on every tick.
            IndexReklam = IndexReklam + 1

        Catch ex As Exception

        End Try
    End Sub

End Module
