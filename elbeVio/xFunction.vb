Imports System.Xml
Imports System.Text
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports System.IO
Imports System.Data.SqlClient

Module xFunction

#Region "Upravit"


    ''' <summary>
    ''' Removes one trailing copy of mSeparator, compared case-insensitively, then trims spaces;
    ''' text not ending with it comes back unchanged and untrimmed. Example: "a, b, " with ", "
    ''' gives "a, b".
    ''' </summary>
    Function RemoveLastSeparator(ByVal mText As String, ByVal mSeparator As String) As String
        RemoveLastSeparator = mText

        If UCase(Right(mText, Len(mSeparator))) = UCase(mSeparator) Then
            RemoveLastSeparator = Trim(Left(mText, Len(mText) - Len(mSeparator)))
        End If
    End Function

    ''' <summary>
    ''' Joins the trimmed, non-blank entries with mSeparator. Example: {" a ", "", "b"} with ","
    ''' gives "a,b".
    ''' </summary>
    Function UnSplit(ByVal mTexts() As String, ByVal mSeparator As String) As String
        Dim mCount As Integer = 0

        Dim cache As System.Text.StringBuilder = New StringBuilder

        For i As Integer = 0 To UBound(mTexts)
            If Trim(mTexts(i)) = "" Then Continue For

            ' The separator goes before every kept item except the first, so skipped blanks leave
            ' no doubled separators.
            If mCount > 0 Then cache.Append(mSeparator)
            mCount += 1
            cache.Append(Trim(mTexts(i)))
        Next

        Return cache.ToString
    End Function

    ''' <summary>
    ''' The text between the first mFrom and the first mTo after it, without the keywords and
    ''' trimmed. An empty or absent mTo runs to the end, an absent mFrom gives "". Case matters, as
    ''' in the caller's InStr tests; "... WHERE a=1 GROUP BY b" with "WHERE", "GROUP BY" gives "a=1".
    ''' </summary>
    Function StringSuction(ByVal mText As String, ByVal mFrom As String, ByVal mTo As String) As String
        Dim mStart As Integer = InStr(mText, mFrom)
        Dim mEnd As Integer = 0
        If mStart = 0 Then Return ""
        mStart = mStart + Len(mFrom)
        If mTo <> "" Then mEnd = InStr(mStart, mText, mTo)
        If mEnd = 0 Then mEnd = Len(mText) + 1
        Return Trim(Mid(mText, mStart, mEnd - mStart))
    End Function

#End Region

    ''' <summary>
    ''' Always returns at least one element. XML input gives one item per P node with non-blank T
    ''' text, plain text gives a single item passed through UnCleanString, and empty input gives one
    ''' empty item.
    ''' </summary>
    Function GetProceduresFromXML(ByVal mProcedureText As String) As Procedure()
        ' Resized to one element on the next statement, so the fallback branches can write element
        ' 0.
        Dim mProcedures() As Procedure = Nothing

        Dim mCount As Integer = 0
        Dim mVolby(1) As String
        'Array(0) Text()
        'Array(1) Obrázek

        ReDim Preserve mProcedures(0)

        Try
            If mProcedureText <> "" Then
                ' The 45-character check matches the exact XML declaration the procedures are
                ' stored with; anything else is treated as plain text.
                If Len(mProcedureText) > 46 Then
                    If Left(mProcedureText, 45) = "<?xml version=""1.0"" encoding=""windows-1250""?>" Then
                        Dim xoDc As New XmlDocument

                        xoDc.LoadXml(mProcedureText)

                        For Each xoNde As XmlNode In xoDc.SelectNodes("/RP/P")
                            mVolby(0) = xoNde.SelectSingleNode("T").InnerText
                            mVolby(1) = xoNde.SelectSingleNode("I").InnerText

                            ' Steps with blank text are dropped even if they carry a picture; when
                            ' all are dropped, element 0 keeps its initial values.
                            If Trim(mVolby(0)) <> "" Then
                                ReDim Preserve mProcedures(mCount)

                                mProcedures(mCount).Text = mVolby(0)
                                mProcedures(mCount).Picture = mVolby(1)
                                mCount += 1
                            End If
                        Next
                    Else
                        mProcedures(0).Text = UnCleanString(mProcedureText)
                        mProcedures(0).Picture = ""
                    End If
                Else
                    mProcedures(0).Text = UnCleanString(mProcedureText)
                    mProcedures(0).Picture = ""
                End If
            Else
                mProcedures(0).Text = ""
                mProcedures(0).Picture = ""
            End If

        Catch ex As Exception
            ' Malformed XML or missing child nodes end here, and the raw input is shown as a
            ' single text step.
            mProcedures(0).Text = UnCleanString(mProcedureText)
            mProcedures(0).Picture = ""
        End Try
        Return mProcedures
    End Function

    ''' <summary>
    ''' Renders the procedures as HTML. With two or more elements each becomes an &lt;li&gt; inside
    ''' &lt;ol&gt;; a single element is emitted as bare text. mMaxSize is passed to
    ''' mHtmlResizePicture to size pictures.
    ''' </summary>
    Function GetHtmlFromXML(ByVal mProcedures() As Procedure, Optional ByVal mConvertToNetKucharka As Boolean = False, Optional ByVal mMaxSize As Integer = 100) As String
        GetHtmlFromXML = ""
        Dim i As Integer
        Dim mSize(1) As Integer
        Dim mVolby(1) As String

        mVolby(0) = ""
        mVolby(1) = ""

        ' UBound > 0 means at least two elements, so one plain-text procedure is not numbered as a
        ' list.
        If UBound(mProcedures) > 0 Then
            GetHtmlFromXML = "<ol>"
            mVolby(0) = "<li>"
            mVolby(1) = "</li>"
        End If

        For i = 0 To UBound(mProcedures)
            ' Elements with neither text nor picture are skipped entirely, list tags included.
            If mProcedures(i).Text <> "" Or mProcedures(i).Picture <> "" Then
                ' Text is HTML-encoded before CRLF becomes <br>, so the inserted tags are not
                ' themselves encoded.
                Dim mEncodedText As String = HtmlEncode(mProcedures(i).Text)
                If mConvertToNetKucharka = True Then mProcedures(i).Text = ReplacedString(mProcedures(i).Text, vbCrLf, "<br>")
                GetHtmlFromXML = GetHtmlFromXML & mVolby(0) & ReplacedString(mEncodedText, vbCrLf, "<br>")

                If mProcedures(i).Picture <> "" Then
                    ' A picture is emitted only if its file exists under the Procedure pictures
                    ' folder and mConvertToNetKucharka is False.
                    If File.Exists(App.PicturesPath & "\Procedure\" & mProcedures(i).Picture) And mConvertToNetKucharka = False Then
                        Dim mPlacePictures As String = App.PicturesPath & "\Procedure\" & mProcedures(i).Picture

                        ' Element 0 of the result is written as width and element 1 as height.
                        mSize = mHtmlResizePicture(mPlacePictures, mMaxSize)

                        GetHtmlFromXML = GetHtmlFromXML & "<img border=""0"" src=""file:///" & HtmlAttributeEncode(App.PicturesPath & "\Procedure\" & mProcedures(i).Picture)
                        GetHtmlFromXML = GetHtmlFromXML & """ align=""right"" width=""" & mSize(0) & """ height=""" & mSize(1) & """" & ">"
                    End If
                End If

                GetHtmlFromXML = GetHtmlFromXML & mVolby(1)
            End If
        Next

        If UBound(mProcedures) > 0 Then GetHtmlFromXML = GetHtmlFromXML & "</ol>"

        ' If every element was skipped, the bare list wrapper is dropped so the caller gets an
        ' empty string.
        If GetHtmlFromXML = "<ol></ol>" Then GetHtmlFromXML = ""
    End Function

    Function GetListProcedurepictures() As String(,)
        Dim mXMLBody As String(,) = SelectSQLArrayExpanded("SELECT rID, rProcedure FROM Recipe WHERE rprocedure like '%<?xml version=""1.0"" encoding=""windows-1250""?>%' AND rprocedure like '%<I>_%</I>%'")
        Dim mPictureLink() As String
        ' Layout is (field, row): row n holds the recipe ID at (0, n) and a picture name at (1,
        ' n). ReDim Preserve can only grow the last dimension, so rows go there.
        Dim mPictureInMianText(1, 0) As String
        Dim count As Integer = 0

        For i = 0 To UBound(mXMLBody, 2)
            ' The returned array always has at least one element, so each selected recipe adds at
            ' least one row.
            mPictureLink = GetListArrProcedurePictures(mXMLBody(1, i))

            For k = 0 To UBound(mPictureLink)
                ReDim Preserve mPictureInMianText(1, count)

                mPictureInMianText(0, count) = mXMLBody(0, i)
                mPictureInMianText(1, count) = mPictureLink(k)

                count += 1
            Next
        Next

        GetListProcedurepictures = mPictureInMianText
    End Function

    Function GetListArrProcedurePictures(ByVal mXMLBody As String) As String()
        Dim mVolby As String
        Dim mVolbyA(0) As String
        Dim mCount As Integer = 0

        Try
            If mXMLBody <> "" Then
                If Len(mXMLBody) > 46 Then
                    If Left(mXMLBody, 45) = "<?xml version=""1.0"" encoding=""windows-1250""?>" Then
                        Dim xoDc As New XmlDocument

                        xoDc.LoadXml(mXMLBody)

                        For Each xoNde As XmlNode In xoDc.SelectNodes("/RP/P")
                            mVolby = xoNde.SelectSingleNode("I").InnerText

                            If Trim(mVolby) <> "" Then
                                ReDim Preserve mVolbyA(mCount)

                                mVolbyA(mCount) = mVolby
                                mCount += 1
                            End If
                        Next
                    Else
                        ReDim mVolbyA(0)
                    End If
                Else
                    ReDim mVolbyA(0)
                End If
            Else
                ReDim mVolbyA(0)
            End If
        Catch ex As Exception
            ReDim mVolbyA(0)
        End Try

        Return mVolbyA
    End Function

    ''' <summary>
    ''' Turns "#ENTER#" markers into CRLF. Example: "a#ENTER#b" gives "a" CRLF "b".
    ''' </summary>
    Function mAddEnterStr(ByVal mStr As String) As String
        mAddEnterStr = ""

        Dim mText() As String = Split(mStr, "#ENTER#")

        For i = 0 To UBound(mText)
            mAddEnterStr = mAddEnterStr & mText(i) & vbCrLf
        Next

        ' Removes the CRLF appended after the last piece; RemoveLastSeparator also trims trailing
        ' spaces from that piece.
        mAddEnterStr = RemoveLastSeparator(mAddEnterStr, vbCrLf)
    End Function

#Region "Novější a zatím v delevopu"

    ''' <summary>
    ''' Appends the program ID and row counts of seven tables as query parameters. Each is prefixed
    ''' with "&amp;", so mAddress must already carry a query string.
    ''' </summary>
    Function CreateAddressInfoPanel(ByVal mAddress As String) As String
        Dim mDBCount(6) As String
        Dim newAddress As String

        mDBCount(0) = SelectSQL("SELECT count(*) FROM RECIPE")
        mDBCount(1) = SelectSQL("SELECT count(*) FROM NUTRITION")
        mDBCount(2) = SelectSQL("SELECT count(*) FROM DOWNLOADEDPACKS")
        mDBCount(3) = SelectSQL("SELECT count(*) FROM SHOPPINGLIST")
        mDBCount(4) = SelectSQL("SELECT count(*) FROM CALLENDAR")
        mDBCount(5) = SelectSQL("SELECT count(*) FROM NUTRITIONLINK")
        mDBCount(6) = SelectSQL("SELECT count(*) FROM DININGMENU")

        newAddress = (mAddress & "&ecbid=" & App.Ekucharka_ID & "&cr=" & mDBCount(0) & "&cn=" & mDBCount(1) & "&cd=" & mDBCount(2) & "&cs=" & mDBCount(3) & "&cc=" & mDBCount(4) & "&cu=" & mDBCount(5) & "&cm=" & mDBCount(6))
        Return newAddress
    End Function

    ''' <summary>
    ''' Builds one INSERT per data row. DBValues is indexed (field, row), and each value is
    ''' formatted by SaveField using the matching entry of DBFieldsTypes.
    ''' </summary>
    Function CreateInsertStr(ByVal mFieldAndValues As DBBackupData, ByVal mTable As String) As String()
        Dim i, mCount As Integer
        mCount = 0
        i = 0

        Dim mFields As String = ""
        Dim mValues As String = ""

        Dim mInsert(0) As String

        For mCount = 0 To UBound(mFieldAndValues.DBValues, 2)
            ReDim Preserve mInsert(mCount)
            ' The field list is rebuilt for every row, so each statement stands alone.
            mFields = ""
            mValues = ""

            For i = 0 To UBound(mFieldAndValues.DBFields)
                mFields = mFields & mFieldAndValues.DBFields(i) & ", "
                mValues = mValues & SaveField(mFieldAndValues.DBValues(i, mCount), mFieldAndValues.DBFieldsTypes(i)) & ", "
            Next

            mInsert(mCount) = "INSERT INTO " & mTable & " (" & RemoveLastSeparator(mFields, ", ") & ") VALUES (" & RemoveLastSeparator(mValues, ", ") & ")"
        Next

        Return mInsert
    End Function

    ''' <summary>
    ''' Process.Start hands the URL to the shell's default handler; any failure shows a localized
    ''' error box and returns False.
    ''' </summary>
    Function OpenUrl(ByVal url As String) As Boolean
        Try
            System.Diagnostics.Process.Start(url)
            Return True
        Catch ex As Exception
            MessageBox.Show(Lng("ERR00040"), Lng("ERR00011"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        End Try
    End Function

    'Rozparuje Category v menu nebo v receptech na základě ID
    Function GetCategories(ByVal isMenu As Boolean, ByVal convertToText As Boolean, Optional ByVal separathorString As String = ",", Optional ByVal withLink As Boolean = False) As String
        Dim cat() As String
        Dim x As Integer
        Dim mPackID, currID As String
        Dim mResult As String = ""

        Dim a As String = ""
        Dim b As String = ""

        mPackID = ""
        a = ""
        b = ""

        Try
            ' Both branches work the same way and differ only in the cached table, the link table
            ' and the condition carried by the link.
            If isMenu Then
                'Menu
                For x = 0 To CashMenuCategoriesDataTable.Rows.Count - 1
                    currID = Trim(CashMenuCategoriesDataTable.Rows(x).Item("RCATEGORY_ID").ToString)

                    ' Blank IDs and IDs for which eIDToCategory finds no name are skipped.
                    ' Example: IDs 3 and 5 with convertToText False and separator ", " give "3,
                    ' 5".
                    If currID <> "" Then
                        If eIDToCategory(currID, isMenu) <> "" Then
                            ' The href carries an SQL condition after the elbeviosite: scheme that
                            ' selects the items linked to this one category.
                            If withLink Then
                                a = "<a href=""elbeviosite:openmenucondition=INNER JOIN CATEGORIESMENULINK C ON C.ITEM_ID=A.RID WHERE C.RCATEGORY_ID IN (" & currID & ") ORDER BY A.RNAME ASC"">"
                                b = "</a>"
                            End If

                            If convertToText Then
                                mResult = mResult & a & eIDToCategory(currID, isMenu) & b & separathorString
                            Else
                                mResult = mResult & a & currID & b & separathorString
                            End If
                        End If
                    End If
                Next
            Else
                'Recept
                For x = 0 To CashRecipeCategoriesDataTable.Rows.Count - 1
                    currID = Trim(CashRecipeCategoriesDataTable.Rows(x).Item("RCATEGORY_ID").ToString)

                    If currID <> "" Then
                        If eIDToCategory(currID, isMenu) <> "" Then
                            If withLink Then
                                a = "<a href=""elbeviosite:openrecipecondition=INNER JOIN CATEGORIESLINK C ON C.ITEM_ID=A.RID WHERE C.RCATEGORY_ID IN (" & currID & ") AND A.rIsErrorRecipe=0  GROUP BY A.RID, A.rCheck, A.rName, A.rTime, A.RRATING, A.RDIFFICULTY, A.rAuthor, A.RISMEDIAINCLUDE ORDER BY A.RNAME ASC"">"
                                b = "</a>"
                            End If

                            If convertToText Then
                                mResult = mResult & a & eIDToCategory(currID, isMenu) & b & separathorString
                            Else
                                mResult = mResult & a & currID & b & separathorString
                            End If
                        End If
                    End If
                Next
            End If

            ' Removes the separator left after the last entry; any exception yields an empty
            ' string.
            Return RemoveLastSeparator(mResult, separathorString)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Maps a requested amount to a price tier and its SMS number through the ByRef parameters. 40
    ''' rounds up to the 50 tier, 60 to 80 to the 79 tier, and 90 to 100 to the 99 tier.
    ''' </summary>
    Function GetSMSPrice(ByVal mPriceIn As Integer, ByRef mSMSNumber As String, ByRef mPrice As Integer, ByRef mCurrency As String) As Boolean
        mSMSNumber = ""

        ' Amounts over 100 are rejected; the currency output then holds the localized error text
        ' instead of a currency.
        If mPriceIn > 100 Then
            mPrice = 0
            mCurrency = Lng("ERR00011")

            Return False
        End If

        Select Case mPriceIn
            Case 10
                mPrice = 10
                mSMSNumber = "9033310"
            Case 20
                mPrice = 20
                mSMSNumber = "9033320"
            Case 30
                mPrice = 30
                mSMSNumber = "9033330"
            Case 40
                mPrice = 50
                mSMSNumber = "9033350"
            Case 50
                mPrice = 50
                mSMSNumber = "9033350"
            Case 60
                mPrice = 79
                mSMSNumber = "9033379"
            Case 70
                mPrice = 79
                mSMSNumber = "9033379"
            Case 80
                mPrice = 79
                mSMSNumber = "9033379"
            Case 90
                mPrice = 99
                mSMSNumber = "9033399"
            Case 100
                mPrice = 99
                mSMSNumber = "9033399"
            ' Any other amount at or below 100, including zero, negative and non-multiples of ten,
            ' returns True with price 0 and an empty SMS number.
            Case Else
                mPrice = 0
        End Select

        mCurrency = "Kč"

        Return True
    End Function

    'Vytvoří startovní obrazovku
    Function CreateStartPage() As String
        Dim mHtmlFile, mBufferStr As String
        Dim mUserQuery(,) As String
        Dim i As Integer

        mHtmlFile = ""
        mBufferStr = ""

        ' Uses the configured template's Start.htm for the current language and falls back to the
        ' Orange template when that file is missing.
        mHtmlFile = App.PathApplicationData & "\Templates\" & App.Language & "\" & App.Template & "\Start.htm"

        If Not File.Exists(mHtmlFile) Then
            mHtmlFile = App.PathApplicationData & "\Templates\" & App.Language & "\Orange\Start.htm"
        End If

        ' After <EK_PATH> is replaced, the template is used as a string with the markers
        ' <EK_USERQUERYSHOW> and <EK_USERQUERY>.
        mHtmlFile = My.Computer.FileSystem.ReadAllText(mHtmlFile, EncodeWin)
        mHtmlFile = ReplacedString(mHtmlFile, "<EK_PATH>", App.PathApplicationData)
        mUserQuery = SelectSQLArrayExpanded("SELECT rName, rSelect, rPicture FROM USERQUERY WHERE rHidden = 0 ORDER BY rOrder")

        If UBound(mUserQuery, 2) > 0 Then
            For i = 0 To UBound(mUserQuery, 2)
                ' Queries with an empty stored select are skipped and produce no tile.
                If mUserQuery(1, i) <> "" Then
                    ' The stored select is URL-encoded because it travels inside the href of an
                    ' elbeviosite: link.
                    mUserQuery(1, i) = UrlEncode(mUserQuery(1, i))

                    ' A tile whose picture file is missing in the Start folder shows default.png.
                    If Not File.Exists(App.PathApplicationData & "\Templates\Files\Start\" & mUserQuery(2, i)) Then mUserQuery(2, i) = "default.png"

                    mBufferStr = mBufferStr & "<div class=""divuserquery""><a href=""elbeviosite:openrecipecondition=" & mUserQuery(1, i) & """><img src=""file:///" & App.PathApplicationData & "\Templates\Files\Start\" & mUserQuery(2, i) & """ align=""center"" class=""imguserquery""><br>" & mUserQuery(0, i) & "</a></div>"
                End If
            Next

            ' <EK_USERQUERYSHOW> sits where a style attribute can go: empty shows the user-query
            ' block, and the display:none style hides it.
            mHtmlFile = ReplacedString(mHtmlFile, "<EK_USERQUERYSHOW>", "")
        Else
            mHtmlFile = ReplacedString(mHtmlFile, "<EK_USERQUERYSHOW>", " style=""display:none;""")
        End If

        ' The template must contain <EK_USERQUERY>, otherwise mSplit(1) does not exist; text after
        ' a second marker would be dropped.
        Dim mSplit() As String = Split(mHtmlFile, "<EK_USERQUERY>")

        Return mSplit(0) & mBufferStr & mSplit(1)
    End Function

    'Smazání daného souboru
    Function DeleteFile(ByVal mFile As String) As Boolean
        ' File.Delete raises no error for a missing file, so that case returns True; other
        ' failures are logged and return False.
        Try
            File.Delete(mFile)
            Return True
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            Return False
        End Try
    End Function

    'Uloží vyhledávací podmínku pro SQL dotaz a vrátí zda je nastaven kategorie, pokud je vrací True jinak False
    Public Function CheckNodes(ByVal mTreeView As System.Windows.Forms.TreeView, ByRef mConstraint As String, ByVal mCheckUncheckNode As System.Windows.Forms.TreeNode, Optional ByVal mIsMenu As Boolean = False) As Boolean
        Dim i As Integer
        Dim mReturn As Boolean = True

        ' AppRedyUserAction stays False while the tree is updated and is set back to True before
        ' returning.
        App.AppRedyUserAction = False

        Dim mSQLQuery(8) As String

        'mSQLQuery(0) 'Kategorie podle receptů - CategoriesLink
        'mSQLQuery(1) 'Hodnocení podle receptů - RRATING
        'mSQLQuery(3) 'Obtížnost - MRDIFFICULTY 
        'mSQLQuery(4) 'Tag podle receptů
        'mSQLQuery(5) 'Oblibené recepty - RFAVOURITE 
        'mSQLQuery(6) 'Nové recepty podle app.xml 
        'mSQLQuery(7) 'Aktivní recepty - RACTUALNET
        'mSQLQuery(8) 'Chybné recepty - RISERRORRECIPE

        If mCheckUncheckNode Is Nothing Then
        Else
            ' TreeView_SaveSelect fills mSQLQuery by filter slot, each slot a ", "-separated value
            ' list, and the trailing separators are removed below.
            TreeView_AllCheckUncheck(mCheckUncheckNode.Nodes, mCheckUncheckNode.Checked)
            TreeView_SaveSelect(mTreeView.Nodes, mSQLQuery, ", ")

            For i = 0 To UBound(mSQLQuery)
                mSQLQuery(i) = RemoveLastSeparator(mSQLQuery(i), ", ")
            Next

            For i = 0 To UBound(mSQLQuery)
                If mSQLQuery(i) <> "" Then
                    ' New conditions are ANDed onto whatever mConstraint already held on entry.
                    If mConstraint <> "" Then mConstraint = mConstraint & " AND "

                    Select Case i
                        Case 0
                            mConstraint = mConstraint & "C.RCATEGORY_ID IN (" & mSQLQuery(i) & ")"
                        Case 1
                            mConstraint = mConstraint & "A.RRATING IN (" & mSQLQuery(i) & ")"
                        ' Slot 2 holds whole conditions joined by " OR ", so it is wrapped in
                        ' parentheses rather than an IN list.
                        Case 2
                            mSQLQuery(i) = RemoveLastSeparator(mSQLQuery(i), " OR ")
                            mConstraint = mConstraint & "(" & mSQLQuery(i) & ")"
                        Case 3
                            mConstraint = mConstraint & "A.RDIFFICULTY IN (" & mSQLQuery(i) & ")"
                        Case 4
                            mConstraint = mConstraint & "A.RID IN (SELECT RLINK_ID FROM TAGSLINK WHERE RTAG_ID IN (" & mSQLQuery(i) & ") AND RTYPELINK = 0)"
                        Case 5
                            mConstraint = mConstraint & "A.RFAVOURITE = 1"
                        Case 6
                            ' Recipes count as new when rDate exceeds today's eDateToInteger value
                            ' minus App.NovyReceptMaxDni.
                            mConstraint = mConstraint & "A.rDate > " & eDateToInteger(Now) - App.NovyReceptMaxDni
                        Case 7
                            mConstraint = mConstraint & "A.RACTUALNET = 1"
                        Case 8
                            mConstraint = mConstraint & "A.RISERRORRECIPE = 1"
                    End Select
                End If
            Next
        End If

        If mConstraint = "" Then
            mReturn = False
        Else
            ' Unless the erroneous-recipes filter was chosen, such recipes are excluded. This also
            ' runs when mCheckUncheckNode is Nothing and a non-empty constraint was passed in.
            If mSQLQuery(8) = "" Then
                mConstraint = mConstraint & " AND A.RISERRORRECIPE = 0"
            End If

            mReturn = True
        End If

        mTreeView.Refresh()

        App.AppRedyUserAction = True

        Return mReturn
    End Function

    'Zkopíruje kompletní složku a podsložky
    Public Function mCopyAllFiles(ByVal mPathSource As String, ByVal mPathDestination As String) As Boolean
        ' Recursively copies mPathSource into mPathDestination. Each subfolder is recreated under
        ' the name mFileSuck returns for it.
        Dim i As Integer = 0
        Dim mLen As Integer = Len(mPathSource)
        Dim mDirectories() As String
        Dim mResult As Boolean = True

        Try
            If Directory.Exists(mPathDestination) = False Then Directory.CreateDirectory(mPathDestination)

            FInfo.FInfoText.Text = Lng("SET00137") & "...   " & mPathDestination
            FInfo.Refresh()

            ' A failed file copy or subfolder copy sets the result to False, but the copy
            ' continues with the remaining subfolders.
            If Not mCopyFiles(mPathSource, mPathDestination) Then mResult = False

            'Takhle kopírujeme celý obsah včetně pozadí, piktogramků a kategorií
            mDirectories = Directory.GetDirectories(mPathSource)

            ' GetDirectories returns an empty array when there are no subfolders, so UBound is -1
            ' and the loop does not run.
            For i = 0 To UBound(mDirectories)
                Directory.CreateDirectory(mPathDestination & "\" & mFileSuck(mDirectories(i)))
                If Not mCopyAllFiles(mDirectories(i), mPathDestination & "\" & mFileSuck(mDirectories(i))) Then mResult = False
            Next
        Catch ex As Exception
            ' An exception stops the rest of this level; it is logged and the result becomes
            ' False.
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            mResult = False
        End Try

        Return mResult
    End Function

    ''' <summary>
    ''' Returns the first column whose Name or HeaderText equals mHeaderText, or 0 when none
    ''' matches.
    ''' </summary>
    Function GetIndexColumn(ByVal mGrid As DataGridView, Optional ByVal mHeaderText As String = "ID") As Integer
        Dim i As Integer
        Dim mIndex As Integer = 0

        For i = 0 To mGrid.Columns.Count - 1
            If mGrid.Columns(i).Name = mHeaderText Or mGrid.Columns(i).HeaderText = mHeaderText Then
                mIndex = i
                Exit For
            End If
        Next

        Return mIndex
    End Function

    Function GetGridActualID(ByVal mGrid As DataGridView) As String
        GetGridActualID = ""

        Try
            If mGrid.CurrentRow Is Nothing = False Then
                ' Reads the ID column of the current row. No current row, or any exception such as
                ' a value that cannot convert to String, leaves "".
                GetGridActualID = mGrid.Item(GetIndexColumn(mGrid), mGrid.CurrentRow.Index).Value
            End If
        Catch ex As Exception
        End Try
    End Function

    Function GetSumCountRecipesInPacks()
        ' "0" marks the cached value as not yet fetched, so the download runs until a non-zero
        ' count is stored.
        If SumCountRecipesInPacks = "0" Then SumCountRecipesInPacks = mCDbl(DownloadInfoFile("http://www.recipes.example/countrecipesinpack.php"))

        Return SumCountRecipesInPacks
    End Function

    Function GetPriceActualization(Optional ByVal mCurrency As String = "CZK")
        If CZKPrice = "0" Then
            ' The response is split at "|": the first part is the CZK price and a second part, if
            ' present, the EUR price. Both are cached while CZKPrice is not "0".
            Dim mPrice() As String = Split(DownloadInfoFile("http://www.recipes.example/price.php"), "|")

            CZKPrice = mPrice(0)
            If UBound(mPrice) > 0 Then EURPrice = mPrice(1)
        End If

        ' Any currency code other than "CZK" returns the cached EUR price.
        If mCurrency = "CZK" Then
            Return CZKPrice
        Else
            Return EURPrice
        End If
    End Function

#End Region

End Module
