Imports FirebirdSql.Data.FirebirdClient
Imports System.Data.OleDb
Imports System.Web
Imports System.Management

Partial Module Functions

#Region "Kódování/dekódování textu"

#Region "Kódování názvů souborů"

    ''' <summary>
    ''' Maps one coded character back to plain text by finding it in mNKZnaky and returning the
    ''' character at the same index of mTextZnaky. A character not in the list passes through
    ''' unchanged, and so do an empty string and a longer string. Spaces and punctuation therefore
    ''' survive. Binary comparison keeps upper and lower case apart.
    ''' </summary>
    Public Function NKDecode_zn(ByVal mZnak As String) As String
        Dim mNKZnaky() As String = Split("g,l,r,i,x,e,c,o,a,k,d,w,h,j,z,b,p,m,s,v,u,n,t,f,q,y,ť,ů,é,ľ,á,ď,š,ú,ý,ř,ě,ž,ň,č,í,G,L,R,I,X,E,C,O,A,K,D,W,H,J,Z,Y,V,P,S,U,F,B,T,M,Q,N,Ť,Ů,Ř,Í,Á,É,Š,Ň,Ý,Ě,Ú,Ž,Ľ,Č,Ď,8,3,9,0,1,7,2,4,6,5", ",", , CompareMethod.Binary)
        Dim mTextZnaky() As String = Split("q,w,e,r,t,z,u,i,o,p,a,s,d,f,g,h,j,k,l,y,x,c,v,b,n,m,ě,š,č,ř,ž,ý,á,í,é,ď,ť,ň,ú,ů,ľ,Q,W,E,R,T,Z,U,I,O,P,A,S,D,F,G,H,J,K,L,Y,X,C,V,B,N,M,Ě,Š,Č,Ř,Ž,Ý,Á,Í,É,Ď,Ť,Ň,Ú,Ů,Ľ,1,2,3,4,5,6,7,8,9,0", ",", , CompareMethod.Binary)
        Dim mVysledek As String

        mVysledek = mZnak
        For i = 0 To UBound(mNKZnaky)
            If mNKZnaky(i) = mZnak Then
                mVysledek = mTextZnaky(i)
                Exit For
            End If
        Next i

        Return mVysledek
    End Function

    ''' <summary>
    ''' Inverse of NKDecode_zn: finds the character in mTextZnaky and returns its partner from
    ''' mNKZnaky. Both lists must match those in NKDecode_zn exactly and in the same order, or
    ''' decoding no longer undoes coding.
    ''' </summary>
    Public Function NKCode_zn(ByVal mZnak As String) As String
        Dim mNKZnaky() As String = Split("g,l,r,i,x,e,c,o,a,k,d,w,h,j,z,b,p,m,s,v,u,n,t,f,q,y,ť,ů,é,ľ,á,ď,š,ú,ý,ř,ě,ž,ň,č,í,G,L,R,I,X,E,C,O,A,K,D,W,H,J,Z,Y,V,P,S,U,F,B,T,M,Q,N,Ť,Ů,Ř,Í,Á,É,Š,Ň,Ý,Ě,Ú,Ž,Ľ,Č,Ď,8,3,9,0,1,7,2,4,6,5", ",", , CompareMethod.Binary)
        Dim mTextZnaky() As String = Split("q,w,e,r,t,z,u,i,o,p,a,s,d,f,g,h,j,k,l,y,x,c,v,b,n,m,ě,š,č,ř,ž,ý,á,í,é,ď,ť,ň,ú,ů,ľ,Q,W,E,R,T,Z,U,I,O,P,A,S,D,F,G,H,J,K,L,Y,X,C,V,B,N,M,Ě,Š,Č,Ř,Ž,Ý,Á,Í,É,Ď,Ť,Ň,Ú,Ů,Ľ,1,2,3,4,5,6,7,8,9,0", ",", , CompareMethod.Binary)
        Dim mVysledek As String

        mVysledek = mZnak
        For i = 0 To UBound(mTextZnaky)
            If mTextZnaky(i) = mZnak Then
                mVysledek = mNKZnaky(i)
                Exit For
            End If
        Next i

        Return mVysledek
    End Function

#End Region

    ''' <summary>
    ''' Codes the text one character at a time through NKCode_zn. The result always has the same
    ''' length as the input, and empty input gives "".
    ''' </summary>
    Public Function MyCodeText(ByVal mText As String) As String
        Dim mVysledek As String
        Dim mDelka As Integer
        Dim i As Integer

        mVysledek = ""

        mDelka = Len(mText)
        For i = 1 To mDelka
            mVysledek = mVysledek & NKCode_zn(Mid(mText, i, 1))
        Next i

        Return mVysledek
    End Function

    ''' <summary>
    ''' Decodes character by character through NKDecode_zn, so each position of the result matches
    ''' the same position of the input. The activation and update code functions below rely on this
    ''' when they read characters at fixed positions.
    ''' </summary>
    Public Function MyDecodeText(ByVal mText As String) As String
        Dim mVysledek As String
        Dim mDelka As Integer
        Dim i As Integer

        mVysledek = ""

        mDelka = Len(mText)
        For i = 1 To mDelka
            mVysledek = mVysledek & NKDecode_zn(Mid(mText, i, 1))
        Next i

        Return mVysledek
    End Function

#End Region

#Region "Nastavení datového typu"

    ''' <summary>
    ''' Trims zeros only when the text has a "," or "." somewhere, so "100" stays as it is. "12,50"
    ''' becomes "12,5" and "12,00" becomes "12".
    ''' </summary>
    Public Function RemoveNullDecimal(ByVal mText As String) As String
        Dim mVysledek As String

        mVysledek = mText

        'Odstranění desetinné nuly posledního čísla
        If InStr(mVysledek, ",") > 0 Or InStr(mVysledek, ".") > 0 Then
            'Odstranění desetinné nuly
            While Right(mVysledek, 1) = "0"
                mVysledek = Left(mVysledek, Len(mVysledek) - 1)
            End While
        End If

        ' Runs after the zeros are gone, so the separator is dropped only when nothing but zeros
        ' followed it. "0,0" goes to "0," and then to "0", while ",0" ends as "".
        If Right(mVysledek, 1) = "," Or Right(mVysledek, 1) = "." Then
            mVysledek = Left(mVysledek, Len(mVysledek) - 1)
        End If

        Return mVysledek
    End Function

#End Region

#Region "Hledání volného ID"

    ''' <summary>
    ''' Reads the ID column in ascending order and compares each value with its 1-based position, so
    ''' the first position whose value is larger gives the ID. IDs 1,2,4 stop at index 2 because 4
    ''' &gt; 3, and the result is 3. For IDs 1,2,3 the loop runs out with the counter at 3, and the
    ''' line after the loop gives 4.
    ''' </summary>
    Public Function mFreeID(ByVal mTabelName As String, ByVal mIDColumn As String) As Integer
        Dim mDataArray() As String
        Dim mID As Integer
        Dim mCurentOrder As Integer

        mID = -1

        ' Table and column names are pasted straight into the statement text, so they must be
        ' valid identifiers for this database.
        mDataArray = SelectSQLArray("SELECT " & mIDColumn & " FROM " & mTabelName & " ORDER BY " & mIDColumn & " ASC")

        For mCurentOrder = 0 To UBound(mDataArray)
            ' Only an ID above its place leaves a gap: one below it (rID 0 of the default shopping
            ' list) must not make the next place count as free.
            If mCurentOrder + 1 < mCInt(mDataArray(mCurentOrder)) Then
                mID = mCurentOrder + 1
                Exit For
            End If
        Next mCurentOrder

        'Pokud není žádná mezera ve sledu ID, zkusí se došáhnout ID jen zvýšením max.ID
        mID = mCurentOrder + 1

        If mID = -1 Then
            Dim mLastID As String

            mLastID = SelectSQL("SELECT max(" & mIDColumn & ") FROM " & mTabelName)

            If IsNumeric(mLastID) Then
                mID = CInt(mLastID) + 1
            End If
        End If

        Return mID
    End Function

#End Region

    ''' <summary>
    ''' HttpUtility.UrlEncode turns spaces into "+" and percent-encodes other reserved and non-ASCII
    ''' characters as UTF-8 bytes.
    ''' </summary>
    Public Function mGoogleConvert(ByVal mText As String) As String
        Return HttpUtility.UrlEncode(mText)
    End Function

#Region "Kontrola duplicity"

    ''' <summary>
    ''' True tells the caller to treat the recipe as a duplicate, and False means it may be
    ''' inserted. Checking happens only when UpozornovatDuplicitniRecepty or EKAdmin is set.
    ''' Otherwise the result is always False.
    ''' </summary>
    Public Function eExistRecipe(ByVal mNameRecipe As String, ByVal mProcedureRecipe As String, ByVal mShowQuestion As Boolean, Optional ByVal mRecID As String = "") As Boolean
        Dim mResult As Boolean
        Dim mFindResult As String

        mResult = False
        'Pokud není prováděna kontrola duplicity, vlož recept
        If App.UpozornovatDuplicitniRecepty Or App.EKAdmin Then
            'Pokud je odesílán recept z WEBu
            If mRecID <> "" Then
                'Najde se recept podle rID. 
                If SelectSQL("SELECT count(*) FROM Recipe WHERE rID = " & SaveField(mRecID, 4)) <> "0" Then
                    ' An rID that already exists is reported as a duplicate at once, without
                    ' asking the user and before the name and procedure are compared.
                    Return True
                End If
            End If

            'Pokud není prováděna kontrola duplicity, vlož recept
            mFindResult = SelectSQL("SELECT COUNT(*) FROM Recipe WHERE rName = " & SaveField(mNameRecipe, 4) & " AND rProcedure = " & SaveField(mProcedureRecipe, 4))
            'Pokud existuje duplicitní recept, vyhledej jej
            If mFindResult <> "0" Then
                If mShowQuestion Then
                    ' Answering Yes means "insert anyway", so it returns False. No returns True.
                    If MsgBox(Lng("EDR00072") & "!" & vbNewLine & Lng("EDR00073") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
                        mResult = False
                    Else
                        mResult = True
                    End If
                Else
                    mResult = True
                End If
            Else
                mResult = False
            End If
        Else
            mResult = False
        End If

        Return mResult
    End Function

    Public Function eExistMenu(ByVal mNameMenu As String, ByVal mIDRecipeLmCategory As String, ByVal mShowQuestion As Boolean, Optional ByVal mMenuID As String = "") As Boolean
        Dim mResult As Boolean
        Dim mFindResult As String
        Dim mID As String

        mResult = False
        mID = ""
        'Pokud není prováděna kontrola duplicity, vlož recept
        If App.UpozornovatDuplicitniRecepty Or App.EKAdmin Then
            'Pokud je odesílán recept z WEBu
            If mMenuID <> "" Then
                mID = "rID <> " & SaveField(mMenuID, 4) & " AND "
            End If

            mFindResult = 0
            'Pokud existuje duplicitní recept, vyhledej jej
            If mFindResult <> "0" Then
                If mShowQuestion Then
                    If MsgBox(Lng("EDM00039") & "!" & vbNewLine & Lng("EDM00040") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
                        mResult = False
                    Else
                        mResult = True
                    End If
                Else
                    mResult = True
                End If
            Else
                mResult = False
            End If
        Else
            mResult = False
        End If

        Return mResult
    End Function

#End Region

#Region "Posun požadovaného počtu receptů ("
    ''' <summary>
    ''' Začne hledat podle podmínky StartSelect, pokud nenajde dostatek receptů, tak pokračuje náhodným vybráním, dokud nezíská požadovaný počet receptů
    ''' Funkce se pak volá opakovaně v posouvacím režimu (deaktivuje se i tlačítkem "OK")
    ''' </summary>
    ''' <param name="StartSelect"></param>
    ''' <param name="DestinationExecute"></param>
    ''' <param name="DestinationSelect"></param>
    ''' <param name="mCountRecipes"></param>
    ''' <param name="mTable"></param>
    ''' <param name="mIdentificalField"></param>
    ''' <returns> Funkce vrací výsledek posunutého/naplněného počtu receptů</returns>
    ''' <remarks></remarks>
    Public Function MassCorrectSQLRange(Optional ByVal StartSelect As String = "rAdminSending = 0 AND rAdminSend = 0", Optional ByVal DestinationExecute As String = "rAdminSend = 1", Optional ByVal DestinationSelect As String = "rAdminSend = 1", Optional ByVal mCountRecipes As Integer = 500, Optional ByVal mTable As String = "Recipe", Optional ByVal mIdentificalField As String = "rID") As Integer
        ' Marks up to mCountRecipes rows chosen at random from those matching StartSelect. If no
        ' more rows match than are wanted, all of them are updated in one statement.
        Dim mIDs() As String
        Dim i As Integer, j As Integer
        Dim mReductionRecipes As Integer
        Dim mRandonRecipe As Integer

        mRandonRecipe = 0
        j = 0
        'Pokud je požadavek na posunutí více receptů než je v požadavku
        If CInt(SelectSQL("SELECT count(*) FROM " & mTable & " WHERE " & StartSelect)) > mCountRecipes Then
            FInfo.FProgress.Value = 0
            FInfo.Show()
            FInfo.FProgress.Maximum = mCountRecipes
            FInfo.FInfoText.Text = "Náhodný výběr " & mTable & " ..."
            FInfo.Refresh()
            While True
                'Získám pole obsahující všechny identifikační pole receptů
                mIDs = SelectSQLArray("SELECT " & mIdentificalField & " FROM " & mTable & " WHERE " & StartSelect & " ORDER BY " & mIdentificalField)
                ' j counts rows already marked, so after a restart only the remainder is drawn.
                mReductionRecipes = mCountRecipes - j 'Zmenšování náhodného výběru jen o dosud neposunuté
                For i = 1 To mReductionRecipes
                    Randomize()
                    ' Rnd gives a value in [0,1), so the index falls between 0 and UBound. With 10
                    ' IDs and Rnd = 0.73, Int(10 × 0.73) = 7.
                    mRandonRecipe = Int((UBound(mIDs) + 1) * Rnd())
                    'Kontrola, zda ID receptu již náhodně nebylo vybráno, nebo jestli již neexistuje
                    If SelectSQL("SELECT count(*) FROM " & mTable & " WHERE " & DestinationSelect & " AND " & mIdentificalField & " = " & SaveField(mIDs(mRandonRecipe), 4)) = "0" Then
                        'Provedení požadované opravy na daný recept
                        ExecuteSQL("UPDATE " & mTable & " SET " & DestinationExecute & " WHERE " & mIdentificalField & " = " & SaveField(mIDs(mRandonRecipe), 0), False)
                        j += 1
                    Else
                        ' A pick that already matches DestinationSelect jumps to the end of the
                        ' While body, which starts a new pass. The pass reloads the IDs, and rows
                        ' the UPDATE took out of StartSelect are no longer in the list.
                        GoTo MassCorrectSQLRange_Cont
                    End If

                    'Obnovení obrazovky informace
                    InfoRepainted(j)
                Next i
                ' Reached only when a full For pass has run without a restart.
                Exit While
MassCorrectSQLRange_Cont:
            End While
            FInfo.Hide()
        Else
            ExecuteSQL("UPDATE " & mTable & " SET " & DestinationExecute & " WHERE " & StartSelect, False)
        End If

        ' The count covers every row that matches DestinationSelect, including rows that matched
        ' before this call.
        Return CInt(SelectSQL("SELECT count(*) FROM " & mTable & " WHERE " & DestinationSelect))
    End Function

#End Region

#Region "Funkce pro práci s FTP"

    'Umožní odeslat soubor na FTP server
    Public Function UploadFTP(ByVal mFile As String, Optional ByVal mWebPath As String = "updates/") As Boolean
        ' The target URI is the registry FTPAddress, then the fixed "/www/" folder, mWebPath and
        ' the name returned by mFileSuck. Creating the request does not connect yet.
        Dim ftp As Net.FtpWebRequest = Net.FtpWebRequest.Create("ftp://" & GetRegistryValue("FTPAddress", "") & "/www/" & mWebPath & mFileSuck(mFile))

        If System.IO.File.Exists(mFile) Then
            ftp.Credentials = New System.Net.NetworkCredential(GetRegistryValue("FTPUserName", ""), GetRegistryValue("FTPPassword", ""))
            ftp.Method = Net.WebRequestMethods.Ftp.UploadFile

            ' The whole file is read into memory and written in a single call. The upload ends
            ' when End Using closes the request stream.
            Dim soubor() As Byte = System.IO.File.ReadAllBytes(mFile)
            Using pozadavek As System.IO.Stream = ftp.GetRequestStream()
                pozadavek.Write(soubor, 0, soubor.Length)
            End Using

            Return True
        Else
            Return False
        End If
    End Function

    Public Function UploadECFFTP(ByVal mFile As String) As Boolean
        Dim mResult As Boolean
        Dim mPartiion() As String

        mResult = False

        'Kontrola, zda je dostupný internet
        If App.OnlineRunning Then
            ' The settings text goes through mNKDeCode and is then split on "|". It is used only
            ' when there are exactly four parts, index 0 to 3, in the order listed below.
            mPartiion = Split(mNKDeCode(DownloadInfoFile("http://www.recipes-host.example/ecb_821572FWXF23ftp.php?id=APP_ID_PLACEHOLDER")), "|")
            '0.řádek   =    FTP URL
            '1.řádek   =    FTP Login
            '2.řádek   =    FTP Password
            '3.řádek   =    adresa kontroly

            If UBound(mPartiion) = 3 Then
                Dim ftp As Net.FtpWebRequest = Net.FtpWebRequest.Create(mPartiion(0) & mFileSuck(mFile))
                ftp.Credentials = New System.Net.NetworkCredential(mPartiion(1), mPartiion(2))
                ftp.Method = Net.WebRequestMethods.Ftp.UploadFile

                Dim soubor() As Byte = System.IO.File.ReadAllBytes(mFile)
                Using pozadavek As System.IO.Stream = ftp.GetRequestStream()
                    pozadavek.Write(soubor, 0, soubor.Length)
                End Using

                'Zádost o kontrolu nahrávaciho fajlu
                Dim mAddress As String = mPartiion(3)
                ' The array is reused to hold the one-line reply of the check request.
                ReDim mPartiion(0)
                mPartiion(0) = DownloadInfoFile(mAddress & "ecb_821572FWXF23check.php?filename=" & mFileSuck(mFile))

                'Pokud byl soubor na serveru správně vložen
                If mPartiion(0) = "OK" Then
                    mResult = True
                Else
                    mResult = False
                End If
            Else
                'Nemuže se navázat spojení s nastaveními
            End If
        Else
        End If

        Return mResult
    End Function

#End Region

    ''' <summary>
    ''' True only when the whole response body equals ValidateText exactly, with case and whitespace
    ''' counted. Unlike DownloadInfoFile, request failures are not caught here and reach the caller.
    ''' </summary>
    Public Function SendHttp(ByVal WWWAddress As String, ByVal ValidateText As String) As Boolean
        Dim mResult As Boolean

        Dim request As Net.HttpWebRequest = Net.WebRequest.Create(WWWAddress)
        Dim response As Net.HttpWebResponse = request.GetResponse()
        Dim mFileText As String
        mResult = False
        Using sr As New System.IO.StreamReader(response.GetResponseStream)
            mFileText = sr.ReadToEnd()

            'Kontrola návratové zprávy aktivativního serveru
            If mFileText = ValidateText Then
                mResult = True
            End If
        End Using
        response.Close()

        Return mResult
    End Function

    ''' <summary>
    ''' Any exception gives "", so callers cannot tell an empty response from a failed request. The
    ''' body is read with the EncodeWin encoding.
    ''' </summary>
    Public Function DownloadInfoFile(ByVal mAddress As String) As String
        Dim mResult As String
        Dim mFileText As String

        Try
            'Stahování infosouboru z internetu
            Dim request As Net.HttpWebRequest = Net.WebRequest.Create(mAddress)
            Dim response As Net.HttpWebResponse = request.GetResponse()
            Using sr As New System.IO.StreamReader(response.GetResponseStream, EncodeWin)
                mFileText = sr.ReadToEnd()
            End Using
            response.Close()
            mResult = mFileText
        Catch
            mResult = ""
        End Try

        Return mResult
    End Function

#Region " Informace o aktualizacích receptů "

    ''' <summary>
    ''' Funkce slouží ke zjištění, zdali je licence udělena pro rok předcházející
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PaidUpdateRecipes() As Boolean
        ' Looks for unblocked Activation rows whose period covers the system date. With integer
        ' dates the +1 and -1 turn the strict comparisons into inclusive ones. For a date of 45000
        ' the query asks rPeriodFrom < 45001 and rPeriodTo > 44999.
        Dim mResult As Boolean
        'Přepočet Licenčnich dnů
        Dim mSysDate As Integer = mCInt(App.OriginalSysDate)

        'Denní aktivace
        Dim mActivationData() As String = SelectSQLArray("SELECT rPeriodTo FROM Activation WHERE rPeriodFrom < " & (mSysDate + 1) & " AND rPeriodTo > " & (mSysDate - 1) & " AND rIsBlocked = 0 ORDER BY rPeriodTo ASC")
        ' Rows come back sorted by rPeriodTo ascending, so the last element holds the latest end
        ' date. A non-empty value there gives True.
        If mActivationData(UBound(mActivationData)) <> "" Then
            mResult = True
        Else
            mResult = False
        End If

        Return mResult
    End Function

    Public Function DecodeAktualizationCode(ByVal mCode As String, ByRef mPeriodFrom As String, ByRef mPeriodTo As String) As Boolean
        Dim mResult As Boolean
        Dim mDecodeText As String
        Dim mResultNew() As String

        mResult = False
        Try
            ' The newer code format is tried first. mDecodeCodeNew receives the ByRef dates but
            ' does not read them, and only its two-element result is used.
            mResultNew = mDecodeCodeNew(mCode, mPeriodFrom, mPeriodTo, App.Ekucharka_ID)
            If mResultNew(0) <> "" And mResultNew(1) <> "" Then
                mPeriodFrom = mResultNew(0)
                mPeriodTo = mResultNew(1)
                mResult = True
            Else

                'Původní kódování
                mDecodeText = MyDecodeText(Decrypt(mCode, "UPDATE_CODE_KEY_PLACEHOLDER"))

                ' Older format: the decrypted and decoded text holds the date digits at fixed
                ' positions, with the user ID after position 22.
                If mDecodeText <> "" Then
                    '2.,5.,4.,8.,1.,10.,Datum od
                    '9.,13.,18.,11.,21.,22.,Datum do
                    mPeriodFrom = Mid(mDecodeText, 2, 1) & Mid(mDecodeText, 5, 1) & Mid(mDecodeText, 4, 1) & Mid(mDecodeText, 8, 1) & Mid(mDecodeText, 1, 1) & Mid(mDecodeText, 10, 1)
                    mPeriodTo = Mid(mDecodeText, 9, 1) & Mid(mDecodeText, 13, 1) & Mid(mDecodeText, 18, 1) & Mid(mDecodeText, 11, 1) & Mid(mDecodeText, 21, 1) & Mid(mDecodeText, 22, 1)

                    ' The ID starts at character 23 and leaves the last 8 characters out. For a
                    ' 35-character text Mid takes characters 23 to 27. Text shorter than 30 gives
                    ' Mid a negative length, and the exception handler then returns False.
                    If App.Ekucharka_ID = Mid(mDecodeText, 23, Len(mDecodeText) - 30) Then mResult = True
                End If
            End If
        Catch ex As Exception
            mResult = False
        End Try

        Return mResult
    End Function

    ''' <summary>
    ''' Dekóduje zadaný kód pomocí dvou zadaných datumů. Funkce vrací od.do datum v poli, pokud není žádný podaný. 
    ''' </summary>
    ''' <param name="mActCode"></param>
    ''' <param name="mPeriodFrom"></param>
    ''' <param name="mPeriodTo"></param>
    ''' <param name="mEcbID"></param>
    ''' <returns></returns>
    ''' <remarks>Pokud výstupní pole obsahuje ve složce 0 a 1 "" pak došlo k chybě </remarks>
    Public Function mDecodeCodeNew(ByVal mActCode As String, ByVal mPeriodFrom As String, ByVal mPeriodTo As String, ByVal mEcbID As String) As String()
        ' Dashes are removed and the code is decoded. Single characters are then picked into two
        ' six-character dates, and four check characters are compared with ones derived from
        ' mEcbID. Any failure, including a code shorter than 22 characters, returns two empty
        ' strings.
        Dim mResultString() As String 'Pole ve kterém se sestaví všechny znaky
        Dim mCode1 As String 'Od datum výsledek
        Dim mCode2 As String 'Do datum výsledek
        Dim mResultData() As String 'Složky výsledku k navrácení
        Dim mDecodedText As String
        Dim i As Integer

        Try
            ' The dashes are only separators, so the positions below count from the first non-dash
            ' character.
            mDecodedText = ReplacedString(mActCode, "-", "")
            mDecodedText = MyDecodeText(mDecodedText)
            ' Index 0 stays empty, so mResultString(i) matches Mid position i.
            ReDim mResultString(0)
            For i = 1 To Len(mDecodedText)
                ReDim Preserve mResultString(i)
                mResultString(i) = Mid(mDecodedText, i, 1)
            Next i

            '13,8,16,1,17						10,20,4,6,22
            '3,1,7,4,2,9,3,4,1,1,8,9,1,0,1,2,4	8,1,9,5,9,10,7,8,1,2,8,2,3,7,8,5,0,4
            '2,0,1,4,0,9,3,0,0,3,2,3,0,4,2,2,9	2,0,1,5,1,0,7,0,9,1,2,2,6,9,8,5,0,3

            mCode1 = mResultString(13) & CDbl(mResultString(8)) - 3 & mResultString(16) & mResultString(1) & CDbl(mResultString(17)) - 3 & mResultString(12)
            ' Some digits are stored shifted and are shifted back before they are joined. If
            ' character 8 is "7", it adds "4" to mCode1, and a "9" at position 20 adds "4" to
            ' mCode2. Arithmetic binds tighter than &, so each subtraction is done first.
            mCode2 = CDbl(mResultString(20)) - 5 & CDbl(mResultString(4)) - 5 & mResultString(15) & mResultString(6) & CDbl(mResultString(22)) - 2 & mResultString(10)

            'Porovnání kódu EIDC
            If mResultString(3) = mGenerateCodeECBID(mEcbID, 1) And mResultString(7) = mGenerateCodeECBID(mEcbID, 2) And mResultString(14) = mGenerateCodeECBID(mEcbID, 3) And mResultString(18) = mGenerateCodeECBID(mEcbID, 4) Then
                ' Joining with "," and splitting again yields exactly two elements, from and to.
                ' Split(",", ",") below yields two empty strings, which mark failure.
                mResultData = Split(mCode1 & "," & mCode2, ",")
            Else
                mResultData = Split(",", ",")
            End If

            Return mResultData
        Catch ex As Exception
            mResultData = Split(",", ",")
            Return mResultData
        End Try
    End Function

    'Funkce převede ID do uložného kódu
    Function mGenerateCodeECBID(ByVal meCBID As String, ByVal mType As Integer) As String
        ' Derives one check character from the ID, chosen by mType.
        Select Case mType
            Case 1
                Return Microsoft.VisualBasic.Right(meCBID, 1)
            Case 2
                Return Microsoft.VisualBasic.Left(meCBID, 1)
            Case 3
                ' The middle character is taken at position Len/2 rounded away from zero. Length 5
                ' gives 2.5, which rounds to 3. Length 4 gives 2.
                Return Microsoft.VisualBasic.Mid(meCBID, Math.Round(Len(meCBID) / 2, 0, MidpointRounding.AwayFromZero), 1)
            Case 4
                ' First digit of the ID's length, so a 12-character ID gives "1".
                Return Microsoft.VisualBasic.Left(Len(meCBID), 1)
            Case Else
                ' The number 0 is returned as the string "0" because the function returns String.
                Return 0
        End Select
    End Function

    Public Function DecodeActivationCode(ByVal mCode As String) As Boolean
        Dim mResult As Boolean
        Dim mDecodeText As String

        ' The decoded text carries the user name between 4 leading and 3 trailing characters. The
        ' length test ensures at least one name character is left.
        mDecodeText = MyDecodeText(Decrypt(mCode, "ACTIVATION_CODE_KEY_PLACEHOLDER"))
        If Len(mDecodeText) > 7 Then
            ' For a 10-character text, dropping 4 from the front and 3 from the back leaves
            ' characters 5 to 7. The comparison ignores case and diacritics of the stored user
            ' name.
            mDecodeText = Microsoft.VisualBasic.Right(mDecodeText, Len(mDecodeText) - 4)
            mDecodeText = Microsoft.VisualBasic.Left(mDecodeText, Len(mDecodeText) - 3)

            If LCase(mDecodeText) = LCase(RemoveDiacritics(App.NazevUzivatele)) Then mResult = True
        Else
            mResult = False
        End If
        Return mResult
    End Function


    ''' <summary>
    ''' FormD splits an accented letter into its base letter and combining marks. Dropping the marks
    ''' and recomposing with FormC turns "čaj" into "caj".
    ''' </summary>
    Function RemoveDiacritics(ByVal stIn As String) As String
        'Nahrazení diakritiky za normál bez
        Dim stFormD As String = stIn.Normalize(System.Text.NormalizationForm.FormD)

        Dim sb As New System.Text.StringBuilder()

        For ich As Integer = 0 To stFormD.Length - 1

            Dim uc As System.Globalization.UnicodeCategory = System.Globalization.CharUnicodeInfo.GetUnicodeCategory(stFormD(ich))
            ' Combining accents such as the caron and the acute are NonSpacingMark, so they are
            ' skipped. Every other character is kept.
            If uc = System.Globalization.UnicodeCategory.NonSpacingMark Then

            Else
                sb.Append(stFormD(ich))
            End If
        Next

        ' Recomposing puts any remaining combined sequences back into single characters, so
        ' comparisons with FormC text work.
        Return sb.ToString().Normalize(System.Text.NormalizationForm.FormC)

    End Function

#End Region
End Module
