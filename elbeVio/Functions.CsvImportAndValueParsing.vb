Imports System.IO
Imports System.Text.UTF8Encoding
Imports ICSharpCode.SharpZipLib.Checksums
Imports ICSharpCode.SharpZipLib.Zip

Imports elbeVio.Main
Imports elbeVio.GlobalProcedurs


Partial Module Functions
#Region "Others Functions"
    ''' <summary>
    ''' Looks the sender up in ADMIN_USERS and returns its rID as text. It first matches RUSEREMAIL
    ''' against the text downloaded for this sender id, then matches RECBID against the sender id
    ''' itself. If neither matches, it inserts a new row with level and confidence 0. The new id is
    ''' max(rID) + 1: a maximum of "7" gives 8. An empty or non-numeric maximum becomes 0 in
    ''' mCIntPlus, so the first id is 1.
    ''' </summary>
    Public Function mAdminUserSave(ByVal mIDSender As String) As String
        Dim mID As String
        Dim mValue As String = ""
        mID = ""

        'Stahni udaje o uzivateli
        mValue = DownloadInfoFile("http://recipes.example/getusr.php?id=YOUR_APP_ID&usr=" & mIDSender)

        'Podle udaju se pokusi dohledat odesilatel
        If mValue <> "" Then mID = Firebird.SelectSQL("SELECT rID FROM ADMIN_USERS WHERE RUSEREMAIL = " & SaveField(mValue, 0))
        ' This fallback also runs when the download returned an empty string, so an empty response
        ' can still match an existing user by RECBID.
        If mID = "" Then mID = Firebird.SelectSQL("SELECT rID FROM ADMIN_USERS WHERE RECBID = " & SaveField(mIDSender, 0))

        'Pokud neexistuje v evidenci
        If mID = "" Then
            'Priradim novy nazev polozky a ulozim do evidence
            mID = mCIntPlus(Firebird.SelectSQL("SELECT max(rID) FROM ADMIN_USERS")) + 1
            ' RUSEREMAIL is written even when the download was empty, so a user created this way
            ' can later be found only by RECBID.
            ExecuteSQL("INSERT INTO ADMIN_USERS (RID, RECBID, RUSEREMAIL, RLEVEL, RCONFIDENCE) VALUES (" & mID & ", " & SaveField(mIDSender, 0) & ", " & SaveField(mValue, 0) & ", 0, 0)", False)
        End If

        'Vratim odpoved
        mAdminUserSave = mID
    End Function

    ''' <summary>
    ''' Handles only paths ending in .ecf (any case). Any other path returns True with the counters
    ''' zeroed. The archive is unpacked into Temp\~1, which is cleared first so files from an
    ''' earlier import are not parsed again. Each .ECD file is parsed into recipes, and each recipe
    ''' is saved through eQuickSaveRecipeMenu and counted by its result. Images are copied last.
    ''' </summary>
    Public Function eImportRecipeFile18(ByVal EcfFile As String, ByRef ChangedRecipes As Integer, ByRef ImportedRecipes As Integer, ByRef NoChangedRecipes As Integer, ByRef ErrorIportedRecipes As Integer, ByRef ErrorPasswordRecipe As Integer, ByRef ErrorNoAccessPackRecipes As Integer) As Boolean
        ' Nothing below changes this flag, so the function returns True whenever it finishes;
        ' results are reported through the ByRef counters, and exceptions propagate.
        Dim mbteValue As Boolean = True
        ChangedRecipes = 0
        ImportedRecipes = 0
        NoChangedRecipes = 0
        ErrorIportedRecipes = 0
        ErrorPasswordRecipe = 0

        Dim mRecipe() As elbeVio.Main.Recipe
        Dim mVal_List() As String

        Dim mListKey() As String
        Dim mListField() As String
        Dim nnt As Integer
        Dim mFiles() As String
        Dim mFiles_Temp() As String
        Dim mFilenameTemp As String

        ' Row r of this matrix holds the ingredient value named by mListField(r), and each column
        ' is one ingredient. The matrix is grown with ReDim Preserve as ingredients are added.
        Dim mRecipePicksSource(7, 0) As String
        Dim mRecipePicksTarget(3, 0) As String

        Dim mFileRecipPack As String

        ' The last four characters are cut below, so for a name ending in ".ecf" the bare pack
        ' name is what gets stored as rPack in mVal_List(13).
        mFileRecipPack = mFileSuck(EcfFile)

        'Odstrani priponu
        mFileRecipPack = Left(mFileRecipPack, Len(mFileRecipPack) - 4)

        'Pokud je to ecf archiv, importuje se, jinak se ignoruje
        If LCase(Right(EcfFile, 4)) = ".ecf" Then
            'Smazu adresar do ktereho se to rozbali
            ClearDirectory(App.PathApplicationData & "\Temp\~1")

            '========== Rozbali se *.ecf a jednotlive soubory se parsuji
            mFilenameTemp = eUnZipFile(EcfFile, "\Temp\~1", True)
            ' eUnZipFile's returned folder is listed here, but the image pass further down lists
            ' App.PathApplicationData\Temp\~1 directly.
            mFiles = Directory.GetFiles(mFilenameTemp)

            '========== Definuj parametry pro kontrolu 
            mListKey = Split("rID;rName;rCategory_ID;rBodyCount;rTime;rRating;rDifficulty;rAuthor;rCheck;rPicture;rNote;rNoConversion;rUnit;rPack;rProcedure", ";")
            ' Both lists are positional. mListKey(i) names the column for mVal_List(i), covering
            ' indices 0 to 14, and mListField(r) names row r of mRecipePicksSource.
            mListField = Split("rID;rRecipe_ID;rList;rIsTitle;rPicture;rQuantity;rCaption;rUnit", ";")

            '=========== Parsovani receptu z Ecb (*.Ecd)
            For i = 0 To UBound(mFiles)
                If UCase(Right(mFiles(i), 4)) = ".ECD" Then
                    ' The separator is the three characters quote, pipe, quote, so splitting
                    ' leaves stray quotes only at the very start of the file and around line
                    ' breaks; mParseCSV deals with those.
                    mRecipe = mParseCSV(mFiles(i), """|""")

                    For nUn = 0 To UBound(mRecipe)
                        'Nastavuje se pole se vstupnimi udaji
                        ReDim Preserve mVal_List(14)
                        mVal_List(0) = mRecipe(nUn).Id
                        mVal_List(1) = mRecipe(nUn).Name
                        mVal_List(2) = mRecipe(nUn).Category
                        mVal_List(3) = mRecipe(nUn).BodyCount
                        mVal_List(4) = mRecipe(nUn).Time
                        mVal_List(5) = mRecipe(nUn).Rating
                        mVal_List(6) = mRecipe(nUn).Difficulty
                        mVal_List(7) = mRecipe(nUn).Author
                        mVal_List(8) = mRecipe(nUn).IsCheck
                        mVal_List(9) = mRecipe(nUn).Picture
                        mVal_List(10) = mRecipe(nUn).Note
                        mVal_List(11) = mRecipe(nUn).IsNoConversion
                        mVal_List(12) = "NULL"
                        'Upravi jednotku pocet porci 1 porce a 3 porce
                        If (mCInt(mVal_List(3)) > 0) And (mCInt(mVal_List(3)) < 5) Then
                            mVal_List(12) = "porce"
                        ElseIf mCInt(mVal_List(3)) > 4 Then
                            mVal_List(12) = "porcí"
                        End If

                        mVal_List(13) = mFileRecipPack
                        mVal_List(14) = mRecipe(nUn).Procedure_Temp


                        For nnt = 0 To UBound(mRecipe(nUn).Ingredients_)
                            ReDim Preserve mRecipePicksSource(7, nnt)

                            'Nastavuje se id ingredience pokud se nenacte
                            If mRecipe(nUn).Ingredients_(nnt).id = "" Then mRecipe(nUn).Ingredients_(nnt).id = mVal_List(0) & nnt

                            ' An ingredient without an id has just been given the recipe id
                            ' followed by its index as text, so recipe "42" with index 3 gives
                            ' "423".
                            mRecipePicksSource(0, nnt) = mRecipe(nUn).Ingredients_(nnt).id
                            mRecipePicksSource(1, nnt) = mVal_List(0)
                            ' rList is the 1-based position of the ingredient within the recipe.
                            mRecipePicksSource(2, nnt) = nnt + 1
                            mRecipePicksSource(3, nnt) = mRecipe(nUn).Ingredients_(nnt).IsTitle
                            mRecipePicksSource(4, nnt) = mRecipe(nUn).Ingredients_(nnt).Picture
                            mRecipePicksSource(5, nnt) = mRecipe(nUn).Ingredients_(nnt).Quantity
                            mRecipePicksSource(6, nnt) = mRecipe(nUn).Ingredients_(nnt).Text
                            mRecipePicksSource(7, nnt) = mRecipe(nUn).Ingredients_(nnt).Unit
                        Next

                        '========= Ulozi recept
                        Select Case eQuickSaveRecipeMenu(mVal_List(0), mListKey, mVal_List, mListField, mRecipePicksSource, "", False, "", False, "", False, "", True)
                            ' A result outside 0 to 3 is not added to any counter.
                            Case 0 : ImportedRecipes = ImportedRecipes + 1        'Recept nacten
                            Case 1 : ChangedRecipes = ChangedRecipes + 1          'Recept prenacten
                            Case 2 : NoChangedRecipes = NoChangedRecipes + 1      'Recept preskoceny protoze existuje a byl neveristni
                            Case 3 : ErrorIportedRecipes = ErrorIportedRecipes + 1 'Recept se nepodarilo nacist
                        End Select

                        'Refresh back form picture
                        InfoRepainted(nUn + 1)
                    Next
                End If
            Next


            '========= Nactu vsechny fotografie a ulozim je
            mFiles_Temp = Directory.GetFiles(App.PathApplicationData & "\Temp\~1")
            ' Every .jpg or .gif in the temp folder is copied with overwrite into NK_Pictures\Main
            ' under the project path, keeping its file name.
            For i = 0 To UBound(mFiles_Temp)
                If LCase(Right(mFiles_Temp(i), 4)) = ".jpg" Or LCase(Right(mFiles_Temp(i), 4)) = ".gif" Then
                    File.Copy(mFiles_Temp(i), App.PathProject & "\elbeVio\bin\Debug\NK_Pictures\Main\" & mFileSuck(mFiles_Temp(i)), True)
                End If
            Next
        End If


        Return mbteValue
    End Function


    ''' <summary>
    ''' Maps a column name, compared case-insensitively, to a type code. The code is 1 for the first
    ''' group, 2 for the flag group, 3 for rdate and 5 for rtag. Any other name, including unknown
    ''' ones, gets 0, and 4 is never returned.
    ''' </summary>
    Public Function eTipeField(ByVal mFieldName As String) As Integer
        Select Case LCase(mFieldName)
            Case "rorigin", "rcategory_id", "rsubcategory_id",
                 "rbodycount", "rrating", "rtime",
                "rdifficulty", "rcountry_id", "ruseritem1_id",
                "ruseritem2_id", "ruseritem3_id", "radminsendingdate",
                "rlist", "rquantity", "renergyvalue",
                "rprotein", "rcarbohydrate", "rfats",
                "reditoruser_id", "reditid"
                eTipeField = 1

            Case "rnoconversion", "rverifing", "rcheck",
                "rsending", "riserrorrecipe", "rfavourite",
                "risbio", "ractualnet", "risonlinerecipe",
                "radminsend", "radminsending", "ristitle",
                "rerrorsending", "rstatus"
                'rstatus nebyla uplne bezna transformace
                eTipeField = 2

            Case "rdate"
                eTipeField = 3
            Case "rtag"
                eTipeField = 5
            Case Else
                eTipeField = 0
        End Select
    End Function

    ''' <summary>
    ''' Numeric text goes through CInt, which rounds halves to even, so "2.5" becomes 2 and "3.5"
    ''' becomes 4. Numeric text outside the Integer range throws an OverflowException because
    ''' nothing catches it. The text "True" gives 1, and this check is case-sensitive, so "true", ""
    ''' and "abc" give 0.
    ''' </summary>
    Public Function mCInt(ByVal mValue As String) As Integer
        If IsNumeric(mValue) Then
            mCInt = CInt(mValue)
        Else
            Select Case mValue
                Case "False"
                    mCInt = 0
                Case "True"
                    mCInt = 1
                Case Else
                    mCInt = 0
            End Select
        End If
    End Function

    ''' <summary>
    ''' Same conversion as mCInt, but negative results are clamped to 0, so "-5" gives 0.
    ''' mAdminUserSave relies on this to turn an empty max(rID) into 0.
    ''' </summary>
    Public Function mCIntPlus(ByVal mValue As String) As Integer
        If IsNumeric(mValue) Then
            mCIntPlus = CInt(mValue)
        Else
            Select Case mValue
                Case "False"
                    mCIntPlus = 0
                Case "True"
                    mCIntPlus = 1
                Case Else
                    mCIntPlus = 0
            End Select
        End If
        If mCIntPlus < 0 Then mCIntPlus = 0
    End Function

    ''' <summary>
    ''' Non-numeric text gives 0.0, and so does any conversion exception, which is caught here. CDbl
    ''' parses with the current culture.
    ''' </summary>
    Public Function mCDbl(ByVal mValue As String) As Double
        Dim mBuffer As Double
        Try
            If IsNumeric(mValue) Then
                mBuffer = CDbl(mValue)
            Else
                mBuffer = 0.0
            End If
        Catch ex As Exception
            mBuffer = 0.0
        End Try
        Return mBuffer
    End Function

    ''' <summary>
    ''' Only "1" and "true" in any letter case give True. "-1", "2" and "yes" all give False.
    ''' </summary>
    Public Function mCBool(ByVal mValue As String) As Boolean
        Dim Buffer As Boolean = False
        If mValue = "1" Or LCase(mValue) = "true" Then
            Buffer = True
        End If
        mCBool = Buffer
    End Function

    ''' <summary>
    ''' Inverse of mCBool for the values it accepts: True gives 1 and False gives 0.
    ''' </summary>
    Public Function mBoolToInt(ByVal mValue As Boolean) As Integer
        If mValue Then
            Return 1
        Else
            Return 0
        End If
    End Function

    'Importuje recept z CSV formatu na konkretni poradi
    Public Function mParseCSV(ByVal mCSVFile As String, ByVal mSeparator As String) As Recipe()
        ' The whole file is read with EncodeWin and split on the separator, and the tokens are
        ' walked with mCountFields as the column number within the current record. There is no
        ' separator between records. The last column token of a record holds its value, a
        ' quote-CRLF-quote sequence, and the next record's first column. That remainder is written
        ' back into the same slot and read again as column 1 of a new array element.
        Dim mRecipe(0) As Recipe
        Dim strFile As String
        Dim StrTemp() As String
        Dim nnt As Long
        Dim mPocet As Integer
        Dim mCountFields As Integer


        strFile = My.Computer.FileSystem.ReadAllText(mCSVFile, EncodeWin)
        StrTemp = Split(strFile, mSeparator)

        mPocet = 0
        mCountFields = 0

        Dim mBuffer() As String

        'Budu predpokladat ze existuje konstantni sloupcu a preskocim instrukci Schema pokud u ni nekdy skocim
        Dim mKeyNow As Integer
        Dim mCountKeyNow As Integer

        ' Detects the column count from the token count. N records of 15 columns give 14
        ' separators each, so there are 14N + 1 tokens; 3 records give 43 tokens and UBound 42.
        ' With 16 columns, UBound is 15N. When both checks divide evenly, as with UBound 210, the
        ' second check wins and gives 16. When neither does, the value stays 0 and the file is
        ' parsed like the 16-column case.
        If UBound(StrTemp) / 14 = CInt(UBound(StrTemp) / 14) Then mCountKeyNow = 15
        If UBound(StrTemp) / 15 = CInt(UBound(StrTemp) / 15) Then mCountKeyNow = 16

        For nnt = 0 To UBound(StrTemp)
            mCountFields = mCountFields + 1
            Select Case mCountFields
                Case 1
                    ' Column 1 may contain "id;key". The key is read only from the first token,
                    ' and that one mKeyNow (0 if absent) is used to convert the category of every
                    ' record. The leading quote is present only at the start of the file, because
                    ' the record split consumes the quotes around line breaks.
                    mBuffer = Split(StrTemp(nnt), ";")
                    mRecipe(mPocet).Id = CStr(mBuffer(0))
                    'Upravi se ucle
                    If Left(mRecipe(mPocet).Id, 1) = """" Then mRecipe(mPocet).Id = Right(mRecipe(mPocet).Id, Len(mRecipe(mPocet).Id) - 1)
                    If UBound(mBuffer) > 0 And nnt = 0 Then mKeyNow = CInt(mBuffer(1))
                Case 2
                    ' The category token goes straight through CInt, so a non-numeric value throws
                    ' and stops the whole parse.
                    mRecipe(mPocet).Category = mConversionCategory(mKeyNow, CInt(StrTemp(nnt)))
                Case 3
                    mRecipe(mPocet).Name = StrTemp(nnt)
                Case 4
                    ' The record's current ingredient array is passed to eReformatIngredients,
                    ' which returns the array stored for the record.
                    mRecipe(mPocet).Ingredients_ = eReformatIngredients(StrTemp(nnt), mRecipe(mPocet).Ingredients_)
                Case 5
                    mRecipe(mPocet).Procedure_Temp = StrTemp(nnt)
                Case 6
                    mRecipe(mPocet).BodyCount = StrTemp(nnt)
                Case 7
                    mRecipe(mPocet).Time = StrTemp(nnt)
                Case 8
                    mRecipe(mPocet).Rating = StrTemp(nnt)
                Case 9
                    mRecipe(mPocet).Difficulty = StrTemp(nnt)
                Case 10
                    mRecipe(mPocet).Author = StrTemp(nnt)
                Case 11
                    ' CBool accepts "True", "False" or numeric text; any other text throws an
                    ' InvalidCastException.
                    mRecipe(mPocet).IsCheck = CBool(StrTemp(nnt))
                Case 12
                    mRecipe(mPocet).Picture = StrTemp(nnt)
                Case 13
                    mRecipe(mPocet).Status = StrTemp(nnt)
                Case 14
                    mRecipe(mPocet).IsSending = StrTemp(nnt)
                Case 15
                    If mCountKeyNow = 15 Then
                        'Pokud ma pocet sloupcu 15 tak jde o "\r\n" v sloupci poznamky
                        mBuffer = Split(StrTemp(nnt), """" & vbCrLf & """")

                        'Pokud tam je nejaky radek navic protože tam je "\r\n""\r\n" tak se musi opraven tak aby odpovidal poradu
                        If UBound(mBuffer) > 1 Then mBuffer = LastSplit(StrTemp(nnt), """" & vbCrLf & """")

                        'Note neobsahuje pocatecni a koncovouje uvozovku a nutno mit na pameti.
                        mRecipe(mPocet).Note = mBuffer(0)

                        If UBound(mBuffer) > 0 Then
                            StrTemp(nnt) = mBuffer(1)
                            ' Lowering nnt makes the loop read this same index again, now holding
                            ' only the remainder. Resetting mCountFields makes the next increment
                            ' treat it as column 1 of the element added by ReDim Preserve.
                            nnt = nnt - 1
                            'nnt starem se vraci zapet
                            mCountFields = 0
                            'Zvetsi se pole CountFields a rekord jde na novy radek
                            mPocet = mPocet + 1
                            ReDim Preserve mRecipe(mPocet)
                        End If
                    Else
                        mRecipe(mPocet).Note = StrTemp(nnt)
                    End If

                Case 16
                    'Pokud ma pocet sloupcu 16 tak jde o "\r\n" v poslednim sloupci
                    mBuffer = Split(StrTemp(nnt), """" & vbCrLf & """")

                    'Pokud tam je nejaky radek navic protože tam je "\r\n""\r\n" tak se musi opraven tak aby odpovidal poradu
                    If UBound(mBuffer) > 1 Then
                        mBuffer = LastSplit(StrTemp(nnt), """" & vbCrLf & """")
                    Else
                        ' The last record in the file ends with quote-CRLF instead of a following
                        ' record. For example, False followed by quote-CRLF is trimmed to False,
                        ' so CBool does not fail on the trailing characters.
                        If Right(mBuffer(0), 3) = """" & vbCrLf Then mBuffer(0) = Left(mBuffer(0), Len(mBuffer(0)) - 3)
                    End If

                    mRecipe(mPocet).IsNoConversion = CBool(mBuffer(0))

                    If UBound(mBuffer) > 0 Then
                        StrTemp(nnt) = mBuffer(1)
                        nnt = nnt - 1
                        'nnt starem se vraci zapet
                        mCountFields = 0
                        'Zvetsi se pole CountFields a rekord jde na novy radek
                        mPocet = mPocet + 1
                        ReDim Preserve mRecipe(mPocet)
                    End If
            End Select
        Next

        Return mRecipe
    End Function

    ''' <summary>
    ''' Returns [head, last part]. With three or more parts, the head is every part except the last,
    ''' each followed by the separator: "a|b|c" with "|" gives ["a|b|", "c"]. With two parts it
    ''' gives ["a", "b"]. With one part it gives ["a", "a"], because the last part is then the first
    ''' part.
    ''' </summary>
    Public Function LastSplit(ByVal mText As String, ByVal mSeparator As String) As String()
        Dim mBuffer(1) As String
        Dim mNext1() As String
        mNext1 = Split(mText, mSeparator)
        mBuffer(0) = ""
        mBuffer(1) = ""
        If UBound(mNext1) > 1 Then
            For i = 0 To UBound(mNext1) - 1
                mBuffer(0) = mBuffer(0) & mNext1(i) & mSeparator
            Next
        Else
            mBuffer(0) = mNext1(0)
        End If
        mBuffer(1) = mNext1(UBound(mNext1))
        Return mBuffer
    End Function


#End Region

End Module
