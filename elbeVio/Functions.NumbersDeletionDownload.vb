Imports System.IO
Imports System.Math
Imports elbeVio.Firebird
Imports elbeVio.Main
Partial Module Functions
    ''' <summary>
    ''' Turns every dot that sits after the first character and is followed by a digit into a comma,
    ''' leaving all other characters as they are. The outer test is always true at a dot, so only
    ''' the inner test decides. For example, "3.5" becomes "3,5", but ".5" stays ".5" because its
    ''' dot is at position 1. Text without any dot is returned untouched.
    ''' </summary>
    Function KonverzeNaCislo(ByVal Cislo As String) As String
        Dim IndexKonverze As Long
        Dim c As String
        c = Cislo
        If InStr(c, ".") Then
            ' The length is read once when the loop starts. That is safe because swapping one dot
            ' for one comma keeps the string the same length, so the indexes stay valid.
            For IndexKonverze = 1 To Len(c)
                If IsNumeric(Left(c, IndexKonverze)) = True Or Mid(c, IndexKonverze, 1) = "." Then
                    If Mid(c, IndexKonverze, 1) = "." And IsNumeric(Mid(c, IndexKonverze + 1, 1)) = True Then
                        If IndexKonverze > 1 Then
                            c = Left(c, IndexKonverze - 1) & "," & Right(c, Len(c) - IndexKonverze)
                        Else
                        End If
                    End If
                End If
            Next IndexKonverze
        End If
        KonverzeNaCislo = c
    End Function
    ''' <summary>
    ''' Replaces each simple or mixed fraction in the text with its decimal value, rounded to two
    ''' places. For example, "1 1/2 cup" becomes "1.5 cup". CStr uses the current culture's decimal
    ''' separator, so the output may be "1,5 cup". Spaces around slashes are removed first, so "1 /
    ''' 2" is handled like "1/2". A slash without a digit on both sides is skipped.
    ''' </summary>
    Function SplittFraction(ByVal String_ As String) As String
        Dim start As Long
        Dim skip As Long
        Dim stop_ As Long
        Dim mText As String
        Dim Alfa As Integer
        Dim vysledek As Double
        ' Normalising first means the digit checks next to the slash can look at the characters
        ' right beside it.
        mText = pRemoveSpaceFraction(String_)
        Alfa = InStr(1, mText, "/")
        Do While Alfa
            start = 0
            stop_ = 0
            skip = 0
            If Alfa > 1 Then
                ' Both neighbours of the slash must be digits. Otherwise the slash is left alone
                ' and the search moves on to the next one.
                If IsNumeric(Mid(mText, Alfa - 1, 1)) = True And IsNumeric(Mid(mText, Alfa + 1, 1)) = True Then
                    skip = Alfa - 1
                    ' Walks left from the digit before the slash to find where the numerator
                    ' starts. It stops one past the first non-digit. If it runs off the front, the
                    ' fallback below sets the start to 1.
                    Do Until skip < 1
                        If Not IsNumeric(Mid(mText, skip, 1)) Then
                            skip = skip + 1
                            Exit Do
                        End If
                        skip = skip - 1
                    Loop
                    If skip = 0 Then skip = 1
                    stop_ = Alfa + 1
                    ' Walks right to find the last digit of the denominator. If the loop reaches
                    ' the end of the text without finding a non-digit, stop_ is one past the end,
                    ' and the next line pulls it back.
                    Do While stop_ <= Len(mText)
                        If Not IsNumeric(Mid(mText, stop_, 1)) Then
                            stop_ = stop_ - 1
                            Exit Do
                        End If
                        stop_ = stop_ + 1
                    Loop
                    If Len(mText) < stop_ Then stop_ = stop_ - 1
                    ' In "1 1/2 cup", Alfa=4, skip=3 and stop_=5, so this computes Round(1/2, 2) =
                    ' 0.5.
                    vysledek = Round(CLng(Mid(mText, skip, Alfa - skip)) / CLng((Mid(mText, Alfa + 1, stop_ - Alfa))), 2)
                    start = skip - 1
                    ' Looks for a whole-number part to the left. The And binds tighter than Or, so
                    ' a single space is accepted only right before the numerator, and digits are
                    ' accepted anywhere further left. In the example, start moves over " " and
                    ' "1", reaches 0, and is set to 1.
                    Do While start >= 1
                        If IsNumeric(Mid(mText, start, 1)) Or Mid(mText, start, 1) = " " And start = skip - 1 Then
                        Else
                            start = start + 1
                            Exit Do
                        End If
                        start = start - 1
                    Loop
                    If start = 0 Then start = 1
                    ' "1 " trims to "1", which is numeric, so 1 is added and 0.5 becomes 1.5. When
                    ' the text before the numerator is not a number, as in "x 1/2", start is moved
                    ' to skip so that the space stays and the result reads "x 0.5".
                    If IsNumeric(Trim(Mid(mText, start, skip - start))) Then
                        vysledek = vysledek + CLng(Trim(Mid(mText, start, skip - start)))
                    Else
                        If start + 1 = skip Then start = start + 1
                    End If
                    ' Splices the value over the span from start to stop_. The text after the
                    ' fraction is kept, so the string may change length, and later slashes are
                    ' found again by InStr on the new text.
                    mText = Left(mText, start - 1) & CStr(vysledek) & Right(mText, Len(mText) - stop_)
                End If
            End If
            ' The search resumes after the old slash position. This avoids matching the same slash
            ' again when nothing was replaced.
            Alfa = Alfa + 1
            Alfa = InStr(Alfa, mText, "/")
        Loop
        SplittFraction = mText
    End Function
    ''' <summary>
    ''' Splits the text on single spaces and glues a token that starts with "/" onto the previous
    ''' token when that one ends in a digit. It also glues a token that ends with "/" onto the next
    ''' token when that one starts with a digit. For "1 / 2", the tokens "1", "/", "2" first become
    ''' "", "1/", "2", then "", "1/2", "". Empty tokens are dropped, so repeated spaces shrink to
    ''' one.
    ''' </summary>
    Function pRemoveSpaceFraction(ByVal mText As String) As String
        Dim pText() As String
        Dim pResult As String
        Dim pI As Integer
        pResult = ""
        pText = Split(mText, " ")
        For pI = 0 To UBound(pText)
            ' InStr returns the first slash, so this only matches tokens whose very first
            ' character is "/".
            If InStr(pText(pI), "/") = 1 Then
                If pI > 0 Then
                    If IsNumeric(Right(pText(pI - 1), 1)) Then
                        pText(pI) = pText(pI - 1) & pText(pI)
                        pText(pI - 1) = ""
                    End If
                End If
            End If
            ' The length check stops an empty token from matching, since InStr of an empty string
            ' returns 0 and so does its length.
            If InStr(pText(pI), "/") = Len(pText(pI)) And Len(pText(pI)) <> 0 Then
                If pI < UBound(pText) Then
                    If IsNumeric(Left(pText(pI + 1), 1)) Then
                        pText(pI) = pText(pI) & pText(pI + 1)
                        pText(pI + 1) = ""
                    End If
                End If
            End If
        Next
        ' Rebuilds the text with one space after each non-empty token. The result is then passed
        ' to RemoveLastSeparator together with the space separator.
        For pI = 0 To UBound(pText)
            If pText(pI) <> "" Then pResult = pResult & pText(pI) & " "
        Next
        pResult = RemoveLastSeparator(pResult, " ")
        Return pResult
    End Function
    ''' <summary>
    ''' Trims the text and then left-pads it with mZnak until it is at least mPocetZnaku characters
    ''' long. For example, ("7", 3, "0") gives "007". A padding string of more than one character
    ''' can go past the target: ("7", 4, "ab") gives "abab7". Text that is already long enough is
    ''' returned trimmed but not cut.
    ''' </summary>
    Function mInsertStr(ByVal mText As String, ByVal mPocetZnaku As Integer, ByVal mZnak As String) As String
        mText = Trim(mText)
        If Len(mText) < mPocetZnaku Then
            Do
                mText = mZnak & mText
            Loop Until Len(mText) >= mPocetZnaku
        End If
        Return mText
    End Function
    ''' <summary>
    ''' Reads export settings from the INI file named mCFGFile plus ".cfg" through GetINIFile. Each
    ''' flag is True only when its key holds exactly "1", so any other value or a missing key gives
    ''' False. When the file does not exist, Name and Extension are set to "" and the flags are not
    ''' assigned, so callers can check for an empty Name.
    ''' </summary>
    Function GetCfgTemplate(ByVal mCFGFile As String) As CFGExport
        Dim pTypeExport As CFGExport
        Dim mString As String
        ' Dir returns "" when no file matches, and that is what sends control to the fallback
        ' branch.
        If Dir(mCFGFile & ".cfg") <> "" Then
            mString = GetINIFile(mCFGFile & ".cfg", "MultipleRow", "")
            If mString = "1" Then
                pTypeExport.MultipleRow = True
            Else
                pTypeExport.MultipleRow = False
            End If
            mString = GetINIFile(mCFGFile & ".cfg", "NewRow", "")
            If mString = "1" Then
                pTypeExport.NewRow = True
            Else
                pTypeExport.NewRow = False
            End If
            mString = GetINIFile(mCFGFile & ".cfg", "Name", "")
            pTypeExport.Name = mString
            mString = GetINIFile(mCFGFile & ".cfg", "Extension", "")
            pTypeExport.Extension = mString
            mString = GetINIFile(mCFGFile & ".cfg", "NoDiacriticalSubject", "")
            If mString = "1" Then
                pTypeExport.NoDiacriticalSubject = True
            Else
                pTypeExport.NoDiacriticalSubject = False
            End If
            mString = GetINIFile(mCFGFile & ".cfg", "NoDiacriticalFileName", "")
            If mString = "1" Then
                pTypeExport.NoDiacriticalFileName = True
            Else
                pTypeExport.NoDiacriticalFileName = False
            End If
        Else
            pTypeExport.Name = ""
            pTypeExport.Extension = ""
        End If
        Return pTypeExport
    End Function
    ''' <summary>
    ''' Replaces the eighteen accented letters in the table with their plain forms and keeps the
    ''' case. For example, "Čaj" becomes "Caj". Letters that are not in the table pass through
    ''' unchanged.
    ''' </summary>
    Function mRemoveDiacritics(ByVal mText As String) As String
        Dim pInf(,) As String
        ReDim pInf(1, 0)
        ReDim pInf(1, 17)
        ' Row 0 holds the lowercase accented letter and row 1 holds its replacement at the same
        ' column. Matching is done on the lowercased input character, so only lowercase forms need
        ' to be listed.
        pInf(0, 0) = "ě"
        pInf(1, 0) = "e"

        pInf(0, 1) = "š"
        pInf(1, 1) = "s"

        pInf(0, 2) = "č"
        pInf(1, 2) = "c"

        pInf(0, 3) = "ř"
        pInf(1, 3) = "r"

        pInf(0, 4) = "ž"
        pInf(1, 4) = "z"

        pInf(0, 5) = "ý"
        pInf(1, 5) = "y"

        pInf(0, 6) = "á"
        pInf(1, 6) = "a"

        pInf(0, 7) = "í"
        pInf(1, 7) = "i"

        pInf(0, 8) = "é"
        pInf(1, 8) = "e"

        pInf(0, 9) = "ú"
        pInf(1, 9) = "u"

        pInf(0, 10) = "ů"
        pInf(1, 10) = "u"

        pInf(0, 11) = "ď"
        pInf(1, 11) = "d"

        pInf(0, 12) = "ť"
        pInf(1, 12) = "t"

        pInf(0, 13) = "ň"
        pInf(1, 13) = "n"

        pInf(0, 14) = "ľ"
        pInf(1, 14) = "l"

        pInf(0, 15) = "ü"
        pInf(1, 15) = "u"

        pInf(0, 16) = "ä"
        pInf(1, 16) = "a"

        pInf(0, 17) = "ë"
        pInf(1, 17) = "e"

        Dim mIndex As Double, mIndex2 As Integer
        ' Each swap replaces one character with one character, so the string length and the loop
        ' index stay in step.
        For mIndex = 1 To Len(mText)
            For mIndex2 = 0 To UBound(pInf, 2)
                If LCase(Mid(mText, mIndex, 1)) = pInf(0, mIndex2) Then
                    ' If the original character equals the lowercase table entry, it was
                    ' lowercase. Otherwise it was uppercase, and the replacement is uppercased to
                    ' match.
                    If Mid(mText, mIndex, 1) = pInf(0, mIndex2) Then
                        mText = Left(mText, mIndex - 1) & pInf(1, mIndex2) & Right(mText, Len(mText) - mIndex)
                    Else
                        mText = Left(mText, mIndex - 1) & UCase(pInf(1, mIndex2)) & Right(mText, Len(mText) - mIndex)
                    End If
                    ' Stops scanning the table after the first match. The character has already
                    ' been replaced, so no other entry could match it.
                    Exit For
                End If
            Next mIndex2
        Next mIndex
        Return mText
    End Function
    ''' <summary>
    ''' Maps a code Hodnota to another code according to the table chosen by DatoveCisloDat. Tables
    ''' exist only for 0 and for 1 or 2. Any code without a listed case is returned unchanged,
    ''' except 16, which becomes 100 unless the 0 table maps it.
    ''' </summary>
    Function mConversionCategory(ByVal DatoveCisloDat As Integer, ByVal Hodnota As Integer) As Integer
        Dim pValue As Integer
        pValue = CInt(CStr(Hodnota))
        ' This default of 100 for 16 holds for tables 1 and 2 and for any other DatoveCisloDat.
        ' Table 0 overrides it with 17.
        If Hodnota = 16 Then pValue = 100
        Select Case DatoveCisloDat
            Case 0
                Select Case Hodnota
                    Case 23
                        pValue = 26
                    Case 24
                        pValue = 28
                    Case 25
                        pValue = 30
                    Case 26
                        pValue = 31
                    Case 27
                        pValue = 33
                    Case 28
                        pValue = 35
                    Case 29
                        pValue = 36
                    Case 30
                        pValue = 37
                    Case 31
                        pValue = 38
                    Case 32
                        pValue = 39
                    Case 33
                        pValue = 41
                    Case 34
                        pValue = 42
                    Case 35
                        pValue = 43
                    Case 36
                        pValue = 44
                    Case 41
                        pValue = 51
                    Case 42
                        pValue = 52
                    Case 43
                        pValue = 53
                    Case 44
                        pValue = 54
                    Case 45
                        pValue = 55
                    Case 46
                        pValue = 56
                    Case 47
                        pValue = 57
                    Case 48
                        pValue = 58
                    Case 49
                        pValue = 59
                    Case 50
                        pValue = 60
                    Case 51
                        pValue = 61
                    Case 61
                        pValue = 71
                    Case 62
                        pValue = 72
                    Case 63
                        pValue = 73
                    Case 71
                        pValue = 81
                    Case 72
                        pValue = 82
                    Case 16
                        pValue = 17
                    ' Chained case: under table 0, 17 first becomes 18, and then 18 is passed
                    ' through table 2. Table 2 has no case for 18, so the result is 18.
                    Case 17
                        pValue = 18
                        pValue = mConversionCategory(2, pValue)
                End Select
            ' Tables 1 and 2 share the same mapping. For example, 45 gives 35 and 83 gives 7.
            Case 1, 2
                Select Case Hodnota
                    Case 45
                        pValue = 35
                    Case 11
                        pValue = 94
                    Case 19
                        pValue = 22
                    Case 20
                        pValue = 21
                    Case 46
                        pValue = 19
                    Case 47
                        pValue = 23
                    Case 48
                        pValue = 20
                    Case 2
                        pValue = 24
                    Case 49
                        pValue = 25
                    Case 21
                        pValue = 45
                    Case 22
                        pValue = 46
                    Case 23
                        pValue = 47
                    Case 24
                        pValue = 48
                    Case 25
                        pValue = 49
                    Case 26
                        pValue = 50
                    Case 27
                        pValue = 51
                    Case 28
                        pValue = 52
                    Case 29
                        pValue = 53
                    Case 30
                        pValue = 54
                    Case 31
                        pValue = 55
                    Case 32
                        pValue = 56
                    Case 33
                        pValue = 57
                    Case 34
                        pValue = 58
                    Case 35
                        pValue = 59
                    Case 36
                        pValue = 60
                    Case 37
                        pValue = 61
                    Case 38
                        pValue = 62
                    Case 39
                        pValue = 63
                    Case 40
                        pValue = 64
                    Case 41
                        pValue = 65
                    Case 42
                        pValue = 66
                    Case 50
                        pValue = 69
                    Case 43
                        pValue = 67
                    Case 83
                        pValue = 7
                    Case 84
                        pValue = 8
                    Case 44
                        pValue = 68
                    Case 62
                        pValue = 26
                    Case 63
                        pValue = 27
                    Case 64
                        pValue = 28
                    Case 65
                        pValue = 29
                    Case 66
                        pValue = 30
                    Case 67
                        pValue = 31
                    Case 5
                        pValue = 32
                    Case 68
                        pValue = 33
                    Case 6
                        pValue = 34
                    Case 51
                        pValue = 72
                    Case 52
                        pValue = 73
                    Case 53
                        pValue = 74
                    Case 54
                        pValue = 75
                    Case 55
                        pValue = 76
                    Case 56
                        pValue = 77
                    Case 57
                        pValue = 78
                    Case 58
                        pValue = 79
                    Case 59
                        pValue = 80
                    Case 60
                        pValue = 81
                    Case 61
                        pValue = 82
                    Case 70
                        pValue = 84
                    Case 69
                        pValue = 83
                    Case 71
                        pValue = 85
                    Case 72
                        pValue = 86
                    Case 73
                        pValue = 87
                    Case 81
                        pValue = 88
                    Case 82
                        pValue = 89
                    Case 74
                        pValue = 36
                    Case 75
                        pValue = 37
                    Case 76
                        pValue = 38
                    Case 77
                        pValue = 39
                    Case 78
                        pValue = 40
                    Case 79
                        pValue = 41
                    Case 12
                        pValue = 42
                    Case 15
                        pValue = 43
                    Case 80
                        pValue = 44
                End Select
        End Select
        Return pValue
    End Function
    ''' <summary>
    ''' Looks up the numeric ID of the user field named mValue within definition group mDefIndex. It
    ''' returns 0 when the query gives an empty or non-numeric result, so 0 means "not found".
    ''' </summary>
    Function mConvertUserFieldToInt(ByVal mValue As String, ByVal mDefIndex As Integer) As Integer
        Dim mResultStr As String
        mResultStr = SelectSQL("SELECT rID FROM UserFields WHERE rName = " & SaveField(mValue, 0) & " AND rUserDefItem = " & mDefIndex)
        If mResultStr <> "" And IsNumeric(mResultStr) Then
            Return CInt(mResultStr)
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Does the reverse of mConvertUserFieldToInt. An ID of 0 is treated as "no field" and returns
    ''' "" without running a query.
    ''' </summary>
    Function mConvertUserFieldToStr(ByVal mID As Integer, ByVal mDefIndex As Integer) As String
        If mID <> 0 Then
            Return SelectSQL("SELECT rName FROM UserFields WHERE rID = " & mID & " AND rUserDefItem = " & mDefIndex)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns the HTML exactly as passed in. The two locals are never used.
    ''' </summary>
    Function eInsertDiscussion(ByVal mHtml As String) As String
        Dim I As Integer = 0
        Dim mVideoDiscus As String = ""
        Return mHtml
    End Function
    ''' <summary>
    ''' Deletes one recipe together with its ingredients and tag links, and deletes picture files
    ''' that no remaining row still references. It returns False only when the main Recipe delete
    ''' does not report "OK". Failures in the later deletes do not change the result.
    ''' </summary>
    Function mDeleteRecipe(ByVal mRecipe_ID As String) As Boolean
        mDeleteRecipe = True
        Dim mPictureStr, mPictureAuthorstr As String
        Dim IndexI As Integer
        Dim mText As String
        Dim mArray() As String
        Dim mPicturesStr() As String = {"", ""}
        ' Picture names are read before the delete, because afterwards the row that holds them is
        ' gone.
        mPictureStr = SelectSQL("SELECT rPicture FROM Recipe WHERE rID='" & Replace(mRecipe_ID, "'", "''") & "'")
        If mPictureStr <> "" Then mPicturesStr(0) = mPictureStr
        mPictureAuthorstr = SelectSQL("SELECT rPictureAuthor FROM Recipe WHERE rID='" & Replace(mRecipe_ID, "'", "''") & "'")
        If mPictureAuthorstr <> "" Then
            ReDim Preserve mPicturesStr(1)
            mPicturesStr(1) = mPictureAuthorstr
        End If
        mText = ExecuteSQL("DELETE FROM Recipe WHERE rID='" & Replace(mRecipe_ID, "'", "''") & "'", False)
        ' Files and child rows are touched only after the recipe row is confirmed deleted. A
        ' failed delete therefore leaves everything in place.
        If mText = "OK" Then
            If mPicturesStr(0) <> "" Then
                ' Another recipe may share the same file name. The file is removed only when the
                ' count of rows still referencing it is "0". The deleted row no longer counts,
                ' because the check runs after the DELETE.
                If SelectSQL("SELECT count(rID) FROM Recipe WHERE rPicture='" & Replace(mPicturesStr(0), "'", "''") & "'") = "0" Then
                    If File.Exists(App.PicturesPath & "\Main\" & mPicturesStr(0)) Then
                        mRemoveFile(App.PicturesPath & "\Main\" & mPicturesStr(0))
                    End If
                End If
            End If
            If mPicturesStr(1) <> "" Then
                If SelectSQL("SELECT count(rID) FROM Recipe WHERE rPictureAuthor='" & Replace(mPicturesStr(1), "'", "''") & "'") = "0" Then
                    If File.Exists(App.PicturesPath & "\Author\" & mPicturesStr(1)) Then
                        mRemoveFile(App.PicturesPath & "\Author\" & mPicturesStr(1))
                    End If
                End If
            End If
            ' The ingredient picture names are collected first. The ingredient rows are then
            ' deleted, so the following count checks see only references from other recipes'
            ' ingredients.
            mArray = SelectSQLArray("SELECT rPicture FROM Ingredients WHERE rRecipe_ID='" & Replace(mRecipe_ID, "'", "''") & "'")
            ExecuteSQL("DELETE FROM Ingredients WHERE rRecipe_ID='" & Replace(mRecipe_ID, "'", "''") & "'", False)
            For IndexI = 0 To UBound(mArray)
                If mArray(IndexI) <> "" Then
                    If SelectSQL("SELECT count(rID) FROM Ingredients WHERE rPicture='" & Replace(mArray(IndexI), "'", "''") & "'") = "0" Then
                        If File.Exists(App.PicturesPath & "\Ingredient\" & mArray(IndexI)) Then
                            mRemoveFile(App.PicturesPath & "\Ingredient\" & mArray(IndexI))
                        End If
                    End If
                End If
            Next IndexI
            ' Tag links of type 0 belong to recipes. Type 1 is used for menus in mDeleteMenu.
            ExecuteSQL("DELETE FROM TAGSLINK WHERE RLINK_ID = " & SaveField(mRecipe_ID, 0) & " AND rTypeLink = 0", False)
        Else
            mDeleteRecipe = False
        End If
    End Function
    ''' <summary>
    ''' Deletes a menu and, only if that delete returns "OK", also its rows and its type-1 tag
    ''' links. The result reflects only the main menu delete.
    ''' </summary>
    Function mDeleteMenu(ByVal mMenu_ID As String) As Boolean
        mDeleteMenu = True
        Dim mResultStr As String
        mResultStr = ExecuteSQL("DELETE FROM DININGMENU WHERE rID='" & Replace(mMenu_ID, "'", "''") & "'", False)
        If mResultStr = "OK" Then
            ExecuteSQL("DELETE FROM DININGMENUROWS WHERE RPARENT_ID='" & Replace(mMenu_ID, "'", "''") & "'", False)
            ExecuteSQL("DELETE FROM TAGSLINK WHERE RLINK_ID = " & SaveField(mMenu_ID, 0) & " AND rTypeLink = 1", False)
        Else
            mDeleteMenu = False
        End If
    End Function

    ''' <summary>
    ''' Flags the recipe as an error recipe and as an error to send, in a single UPDATE. It returns
    ''' True only when ExecuteSQL reports "OK".
    ''' </summary>
    Function mErrorRecipe(ByVal mRecipe_ID As String) As Boolean
        Dim mResultStr As String
        mResultStr = ExecuteSQL("UPDATE Recipe SET rIsErrorRecipe = 1, rErrorSending = 1 WHERE rID = '" & Replace(mRecipe_ID, "'", "''") & "';", False)
        If mResultStr = "OK" Then Return True
        Return False
    End Function
    Function IsConnectNet() As Boolean
        ' Reports whether any network connection is available. It does not check that a particular
        ' server can be reached.
        Return My.Computer.Network.IsAvailable
    End Function
    ''' <summary>
    ''' Downloads mAddress/mFile into mDir, saving it as mSaveFile, which defaults to mFile. It
    ''' returns the full local path on success and "" when the download throws or the file is
    ''' missing afterwards.
    ''' </summary>
    Function mDownload(ByVal mAddress As String, ByVal mFile As String, Optional ByVal mDir As String = "", Optional ByVal mShowUI As Boolean = True, Optional ByVal mSaveFile As String = "") As String
        mDownload = ""
        If mSaveFile = "" Then mSaveFile = mFile
        ' A directory counts as absolute when it contains ":\" or starts with "/". Any other value
        ' is joined directly to the application path with no separator added. So "\Temp" gives
        ' App.Path & "\Temp", and "" gives App.Path itself.
        If InStr(mDir, ":\") = 0 And Left(mDir, 1) <> "/" Then mDir = Main.App.Path & mDir
        Try
            ' Uses empty credentials, shows the progress UI when mShowUI is set, has a 10000 ms
            ' timeout, and overwrites any existing file.
            My.Computer.Network.DownloadFile(mAddress & "/" & mFile, mDir & "\" & mSaveFile, "", "", mShowUI, 10000, True)
            ' The existence check confirms a file actually landed, which is more than just the
            ' absence of an exception.
            If File.Exists(mDir & "\" & mSaveFile) Then
                mDownload = mDir & "\" & mSaveFile
            Else
                mDownload = ""
            End If
        Catch
            mDownload = ""
        End Try
    End Function
    ''' <summary>
    ''' Asks the update service for the latest version, reporting the running major.minor.build and
    ''' a registration flag. The reply is expected as "version|payload". It returns the payload only
    ''' when that version is newer than the running one, and otherwise "". mNewVersion receives the
    ''' server version padded to three parts.
    ''' </summary>
    Function mCheckUpdate(ByRef mNewVersion As String) As String
        mCheckUpdate = ""
        Dim pString As String
        Dim mString As String()
        Dim mVersionString() As String
        ' When the application is not running online, no request is made and the result stays "".
        If Main.App.OnlineRunning Then
            pString = DownloadInfoFile(CreateAddressInfoPanel("http://updates.example/version.php?id=APP_ID_PLACEHOLDER") & "&ecbversion=" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "&register=" & mCInt(PaidUpdateRecipes()))
            If pString <> "" Then
                mString = Split(pString, "|")
                If mString(0) <> "" Then
                    mVersionString = Split(mString(0), ".")
                    ' Pads the version to three parts so the build comparison always has a value.
                    ' A missing build becomes "0", so "3.3" is treated as "3.3.0".
                    ReDim Preserve mVersionString(2)
                    If mVersionString(2) = "" Then mVersionString(2) = "0"
                    mNewVersion = mVersionString(0) & "." & mVersionString(1) & "." & mVersionString(2)
                    ' Compares major, then minor, then build. The String parts are converted to
                    ' numbers for the comparison. For example, running 3.2.5 against a reply of
                    ' "3.3|x": the majors are equal, 2 < 3, so the result is "x".
                    If My.Application.Info.Version.Major < mVersionString(0) Then
                        mCheckUpdate = mString(1)
                    Else
                        If My.Application.Info.Version.Major = mVersionString(0) And My.Application.Info.Version.Minor < mVersionString(1) Then
                            mCheckUpdate = mString(1)
                        Else
                            If My.Application.Info.Version.Major = mVersionString(0) And My.Application.Info.Version.Minor = mVersionString(1) And My.Application.Info.Version.Build < mVersionString(2) Then
                                mCheckUpdate = mString(1)
                            Else
                                mCheckUpdate = ""
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function
End Module
