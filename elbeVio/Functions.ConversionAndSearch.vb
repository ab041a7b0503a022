' Helper routines that convert values between the forms shown in the interface and those stored in
' the Firebird database, and that build SQL conditions from search text. The conversions cover
' star ratings, day-count dates, 0/1 flags and trailing decimal zeros, and several of them look up
' category, subcategory and country names or IDs through Firebird.SelectSQL, usually passing the
' text through Lng. SplitSearch and SplitSearchOR parse a search string with quote, ?, +, - and *
' markers into per-term LIKE conditions and differ mainly in how they join the terms. The
' remaining helpers check picture paths and read selection state from DataGridView controls.
' mIndexCellGrid writes the shared mGridRowIndex, which its callers read afterwards.
Option Strict Off
Option Explicit On

Imports FirebirdSql.Data.FirebirdClient
Imports System.Windows.Forms
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Zip
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing

Partial Module Functions
#Region "Konverzní funkce"

    ''' <summary>
    ''' Works in both directions, choosing by IsNumeric. The text "3" gives "***" and "***" gives
    ''' "3". Numeric text other than exactly "1" to "5", such as "0", "7" or " 3", falls to the
    ''' localized Lng text. Non-numeric text that is not an exact run of one to five stars gives
    ''' "0".
    ''' </summary>
    Function HodnoceniKonverze(ByVal CisloText As String) As String

        ' Konverze hodnocení receptu z číslic na hvězdičky nebo naopak

        If IsNumeric(CisloText) Then
            Select Case CisloText
                Case "1"
                    Return "*"
                Case "2"
                    Return "**"
                Case "3"
                    Return "***"
                Case "4"
                    Return "****"
                Case "5"
                    Return "*****"
                Case Else
                    Return Lng("RAT00000")
            End Select
        Else
            Select Case CisloText
                Case "*"
                    Return "1"
                Case "**"
                    Return "2"
                Case "***"
                    Return "3"
                Case "****"
                    Return "4"
                Case "*****"
                    Return "5"
                Case Else
                    Return "0"
            End Select
        End If

    End Function

    ''' <summary>
    ''' Decodes a stored day count. Value 2 is 1.1.1900, 3 is 2.1.1900, and so on, so the -2 here
    ''' undoes the +2 in eDateToInteger. The Date is converted implicitly to its string form because
    ''' Option Strict is Off.
    ''' </summary>
    Function eIntegerToDate(ByVal Hodnota As Integer) As String

        ' Integer to datum
        Dim Retezec As String

        If Hodnota = 0 Then
            ' A zero value gives the current date and time rather than a date derived from the
            ' count.
            Retezec = Now
        Else
            Retezec = DateAdd(DateInterval.Day, Hodnota - 2, CDate("1.1.1900"))
        End If

        Return Retezec

    End Function

    ''' <summary>
    ''' Inverse of eIntegerToDate: 1.1.1900 gives 2 and 5.1.1900 gives 6.
    ''' </summary>
    Function eDateToInteger(ByVal Hodnota As Date) As Integer

        ' Datum to integer
        Return DateDiff(DateInterval.Day, CDate("1.1.1900"), Hodnota) + 2

    End Function

    Function eBolToInt(ByVal Hodnota As Boolean) As Integer

        ' Boolean to integer
        If Hodnota Then
            Return 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Only exactly 1 maps to True, so 2 or -1 give False.
    ''' </summary>
    Function eIntToBol(ByVal Hodnota As Integer) As Boolean

        ' Integer to boolean
        If Hodnota = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Only text that contains a comma or a dot is touched. Trailing zeros are dropped, then at
    ''' most one separator, and the loop stops there. So "12,500" becomes "12,5", "3.00" becomes
    ''' "3", and "100" is left unchanged. A dot is treated like a decimal separator, so "1.000" also
    ''' becomes "1".
    ''' </summary>
    Function eRemoveDecimal(ByVal mValue As String) As String

        ' odstraneni desetinnych mist - pouziva se na pretypovani za desetinnou carkou u polozek cisel
        If InStr(mValue, ",") > 0 Or InStr(mValue, ".") > 0 Then
            While Right(mValue, 1) = "0" Or Right(mValue, 1) = "," Or Right(mValue, 1) = "."
                If Right(mValue, 1) = "," Or Right(mValue, 1) = "." Then
                    mValue = Left(mValue, Len(mValue) - 1) ' odebrani (jedno) desetinne misto
                    ' Leaving right after removing the separator keeps the zeros of the whole
                    ' part, so "10.0" becomes "10" and not "1".
                    Exit While
                End If
                mValue = Left(mValue, Len(mValue) - 1) ' odebrani (jedno) desetinne misto
            End While
        End If

        Return mValue

    End Function

    ''' <summary>
    ''' The ID is concatenated straight into the query. The text is returned as the database gives
    ''' it, without the Lng translation that eIDToCategoryMenu applies.
    ''' </summary>
    Function eIDToCategory(ByVal mCategory_ID As Integer, Optional ByVal mIsMenu As Boolean = False) As String

        ' Dohledani názvu kategorie z ID
        Dim mDotazCategory As String
        Dim mTableCategory As String

        ' Jaka tabulka?
        If mIsMenu Then
            mTableCategory = "CategoryMenu"
        Else
            mTableCategory = "Category"
        End If

        mDotazCategory = Firebird.SelectSQL("SELECT A.RCATEGORYTEXT FROM " & mTableCategory & " A WHERE A.rId=" & mCategory_ID)

        Return mDotazCategory

    End Function

    ''' <summary>
    ''' Reads the rCategory column, not RCATEGORYTEXT, and translates it with Lng.
    ''' </summary>
    Function eIDToCategoryMenu(ByVal mCategory_ID As Integer) As String

        ' Dohledani názvu menu kategorie receptu

        Return Lng(Firebird.SelectSQL("SELECT A.rCategory FROM CategoryMenu A WHERE A.rId=" & mCategory_ID))

    End Function

    ''' <summary>
    ''' Non-numeric input returns an empty string without querying. Numeric text is inserted into
    ''' the query as it is.
    ''' </summary>
    Function eIDToSubCategory(ByVal mSubCategory_ID As String) As String

        ' Dohledani názvu podkategorie z ID

        If IsNumeric(mSubCategory_ID) Then
            Return Lng(Firebird.SelectSQL("SELECT A.rCaption FROM SubCategory A WHERE A.rId=" & mSubCategory_ID))
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Reverse lookup by exact RCATEGORYTEXT, with single quotes doubled for the SQL literal. On a
    ''' miss it calls ChangeTextDBCategory and searches once more. If the second search also misses,
    ''' it returns the fixed ID "2" for the menu table or "18" for the category table. The result is
    ''' a String even though it holds an ID.
    ''' </summary>
    Function eCategoryToID(ByVal mCategoryName As String, Optional ByVal mIsMenu As Boolean = False) As String

        ' Dohledani ID kategorie z názvu

        Dim mCount As Integer = 0
        Dim mDotaz_Category As String = ""
        Dim mTableCategory As String = ""

        ' Jaka tabulka?
        If mIsMenu Then
            mTableCategory = "CategoryMenu"
        Else
            mTableCategory = "Category"
        End If

        ' A name that starts with the three-character "———" prefix has that prefix cut off, and
        ' its trailing "———" separator removed, before the lookup.
        If Left(mCategoryName, 3) = "———" Then mCategoryName = xFunction.RemoveLastSeparator(Right(mCategoryName, Len(mCategoryName) - 3), "———") ' Oprava 4.0.2 - oprava odstranění posledního znaku

' Jump target for the single retry; mCount limits it to one pass.
SearchAgain:

        mDotaz_Category = Firebird.SelectSQL("SELECT A.rID FROM " & mTableCategory & " A WHERE A.RCATEGORYTEXT = '" & Replace(mCategoryName, "'", "''") & "'")

        ' Dohleda se to
        If mDotaz_Category = "" Then
            If mCount < 1 Then
                mCount += 1
                ChangeTextDBCategory()
                GoTo SearchAgain
            Else
                If mIsMenu Then
                    mDotaz_Category = "2"
                Else
                    mDotaz_Category = "18"
                End If
            End If

        End If

        Return mDotaz_Category

    End Function

    ''' <summary>
    ''' In code-and-name mode the expanded array is indexed (column, row). Row 0 gives "code -
    ''' translated name", and a result with no rows leaves the text empty.
    ''' </summary>
    Function eIDToCountry(ByVal mCountry_ID As Integer, ByVal mOutputCodeAndName As Boolean) As String

        ' Dohledani názvu státu nebo kódu a státu podle ID státu

        Dim mDotazCountry As String = ""
        Dim mDotazCountryArray As String(,)

        If mOutputCodeAndName Then
            mDotazCountryArray = Firebird.SelectSQLArrayExpanded("SELECT A.rCode, A.rName FROM Countries A WHERE A.rId=" & mCountry_ID)
            If UBound(mDotazCountryArray, 2) >= 0 Then
                mDotazCountry = mDotazCountryArray(0, 0) & " - " & Lng(mDotazCountryArray(1, 0))
            End If
            ' When both code and name are empty the text is " - ", which trims to "-". It is
            ' cleared so the caller gets an empty string.
            If Trim(mDotazCountry) = "-" Then mDotazCountry = ""
        Else
            mDotazCountry = Lng(Firebird.SelectSQL("SELECT A.rName FROM Countries A WHERE A.rId=" & mCountry_ID))
        End If

        Return mDotazCountry

    End Function

    ''' <summary>
    ''' Only the first two characters are matched as the country code. A "code - name" string such
    ''' as the one eIDToCountry builds can therefore be passed when codes are two characters long.
    ''' No row or a non-numeric ID gives 0.
    ''' </summary>
    Function eCountryToID(ByVal mCountryCode As String) As Integer

        ' Dohledani ID státu z kódu země
        Dim mDotaz_Country As String
        Dim mIDCountry As Integer = 0

        mDotaz_Country = Firebird.SelectSQL("SELECT A.rID FROM Countries A WHERE A.rCode = '" & Replace(Left(mCountryCode, 2), "'", "''") & "'")

        If mDotaz_Country <> "" And IsNumeric(mDotaz_Country) Then
            mIDCountry = mDotaz_Country
        End If

        Return mIDCountry

    End Function

    ''' <summary>
    ''' Left-pads by prepending the whole fill text until the length reaches mPocet. ("7", "0", 3)
    ''' gives "007". A multi-character fill can overshoot: ("7", "ab", 4) gives "abab7".
    ''' </summary>
    Function DoplnZnak(ByVal mText As String, ByVal mDoplnText As String, ByVal mPocet As Integer) As String

        ' Doplni prazdna místa znakovým texten mDoplnText - u všech textbox'ů

        While Len(mText) < mPocet
            mText = mDoplnText & mText
        End While

        Return mText

    End Function

#End Region

#Region "Vyhledávací funkce"

    ''' <summary>
    ''' Removes one trailing occurrence of Odstranit, for example the last " AND " of a built
    ''' condition. Text without that ending is returned unchanged.
    ''' </summary>
    Function RightDel(ByVal Retezec As String, ByVal Odstranit As String) As String

        ' Oddělá poslední znak z retezce - využito pro vyhledávání v databázích

        If Right(Retezec, Len(Odstranit)) = Odstranit Then
            Return Left(Retezec, Len(Retezec) - Len(Odstranit))
        Else
            Return Retezec
        End If

    End Function

    ''' <summary>
    ''' Builds a WHERE fragment for column Polozka_, one condition per space-separated term. Row 0
    ''' of Sd holds the term text, row 1 the start mode, row 2 the end mode and row 3 the joiner
    ''' marker. For example, 'sul -pepr' on column X gives "Upper(X) LIKE Upper('%sul%') AND
    ''' Upper(X) NOT LIKE Upper('%pepr%')". Empty input gives one condition with an empty pattern.
    ''' </summary>
    Function SplitSearch(ByVal Retezec_ As String, ByVal Polozka_ As String, ByVal mZakazaneSuroviny_ As Boolean) As String

        ' Rozkouskování řetězce s daným oddělovačem pro položky " + - * ? 

        Dim ZnakP As String
        Dim SearchTextComplete As String
        Dim First As Boolean = True
        Dim SearchPlus As Boolean = False ' Pokud bude true, bude se hledat i mezera
        Dim Point As Long
        ' The second dimension grows by ReDim Preserve only when a new term actually starts.
        Dim Sd(3, 0) As String

        ' Wrapping both the column and the pattern in Upper makes the match case-insensitive.
        Polozka_ = "Upper(" & Polozka_ & ")"
        SearchTextComplete = ""
        Point = 0

        ReDim Sd(3, 0) ' Fixace pro pole pro 3 oblasti: Text - Like před textem - Like za textem

        ' Hledani textu
        For Znak As Double = 1 To Len(Retezec_)

            ' Získání 1. znaku
            ZnakP = Mid(Retezec_, CInt(Znak), 1)

            ' A marker changes the mode only at the start of a term. Inside a quoted phrase it is
            ' kept as literal text, and elsewhere in mid-term it is dropped. So "a-b" searches for
            ' "ab".
            Select Case ZnakP
                ' The first quote sets exact mode ("=" on both sides, so no % is added) and the
                ' second quote ends the phrase. Spaces inside the phrase stay in the text.
                Case """"
                    ' Vyhledavani fraze
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        First = False
                    End If
                    If SearchPlus Then
                        SearchPlus = False
                    Else
                        SearchPlus = True
                        Sd(1, Point) = "="
                        Sd(2, Point) = "="
                    End If
                ' "?" marks this term so that, unless mZakazaneSuroviny_ is set, it is joined to
                ' the next term with OR.
                Case "?"
                    ' Vyhledavani mezery
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        Sd(1, Point) = ""
                        Sd(2, Point) = ""
                        Sd(3, Point) = "?"
                        First = False
                    Else
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        End If
                    End If
                ' "+" clears the modes, so the letters that follow fall back to contains mode, the
                ' same as an unmarked term.
                Case "+"
                    ' Vyhledavani v konkretním slově
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        Sd(1, Point) = ""
                        Sd(2, Point) = ""
                        Sd(3, Point) = ""
                        First = False
                    Else
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        End If
                    End If
                ' "-" makes the term a NOT LIKE with % on both sides.
                Case "-"
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        Sd(1, Point) = "-"
                        Sd(2, Point) = "-"
                        Sd(3, Point) = ""
                        First = False
                    Else
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        End If
                    End If
                ' A leading "*" sets start "*" and end "o", so "*ova" becomes LIKE '%ova', an
                ' ends-with search. A later "*" turns "*abc*" into contains and "abc*" into
                ' starts-with (start "=", end "*"), giving LIKE 'abc%'.
                Case "*"
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        First = False
                        Sd(1, Point) = "*"
                        Sd(2, Point) = "o"
                    Else
                        ' Hledani v podslovech zacatek nebo cast slova
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        Else
                            If Sd(2, Point) = "o" Then
                                Sd(1, Point) = "*"
                            Else
                                Sd(1, Point) = "="
                            End If
                            Sd(2, Point) = "*"
                        End If
                    End If
                ' An unquoted space closes a term only if one has started. Repeated or trailing
                ' spaces therefore add no empty terms, because Sd grows only when the next term
                ' begins.
                Case " "
                    If SearchPlus Then
                        ' Vyhledavani s mezerami ve hledanect fraze
                        Sd(0, Point) += ZnakP
                    ElseIf Not First Then
                        First = True
                        Point += 1
                    End If
                Case Else
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        First = False
                    End If
                    Sd(0, Point) += ZnakP
                    ' Plain letters default both sides to "*" (contains) only when no marker has
                    ' set a mode already.
                    If Sd(1, Point) = "" Then Sd(1, Point) = "*"
                    If Sd(2, Point) = "" Then Sd(2, Point) = "*"
            End Select
        Next

        For Point = 0 To UBound(Sd, 2)

            SearchTextComplete += Polozka_

            Select Case Sd(1, Point)
                Case "*"
                    SearchTextComplete += " LIKE Upper('%"
                Case "-"
                    SearchTextComplete += " NOT LIKE Upper('%"
                Case Else
                    SearchTextComplete += " LIKE Upper('"
            End Select

            ' Doubling quotes keeps the text inside the SQL literal. Any % or _ the user types
            ' still act as LIKE wildcards.
            SearchTextComplete += Replace(Sd(0, Point), "'", "''")

            Select Case Sd(2, Point)
                Case "*"
                    SearchTextComplete += "%')"
                Case "-"
                    SearchTextComplete += "%')"
                Case Else
                    SearchTextComplete += "')"
            End Select

            ' The joiner after a term depends on that term's own marker. "?a b" gives "a OR b",
            ' while "a ?b" gives "a AND b". When mZakazaneSuroviny_ is set, every joiner is AND.
            If Point < UBound(Sd, 2) Then
                If mZakazaneSuroviny_ Then
                    SearchTextComplete += " AND "
                Else
                    Dim mPoleMezer As String = Sd(3, Point)
                    If mPoleMezer = "?" Then
                        SearchTextComplete += " OR "
                    Else
                        SearchTextComplete += " AND "
                    End If
                End If
            End If

        Next

        Return SearchTextComplete

    End Function

    ''' <summary>
    ''' Parses exactly like SplitSearch. However, it joins terms with OR whenever mZakazaneSuroviny_
    ''' is not set, so the "?" marker makes no difference here. "sul pepr" gives the two LIKE
    ''' conditions joined by OR.
    ''' </summary>
    Function SplitSearchOR(ByVal Retezec_ As String, ByVal Polozka_ As String, ByVal mZakazaneSuroviny_ As Boolean) As String

        ' Rozkouskování řetězce s daným oddělovačem pro položky " + - * ? pro funkci OR

        ' 3.6, Neměnit žádnou část této funkce!
        Dim ZnakP As String
        Dim SearchTextComplete As String
        Dim First As Boolean = True
        Dim SearchPlus As Boolean = False ' Pokud bude true, bude se hledat i mezera
        Dim Point As Long
        Dim Sd(3, 0) As String

        Polozka_ = "Upper(" & Polozka_ & ")"
        SearchTextComplete = ""
        Point = 0

        ReDim Sd(3, 0) ' Fixace pro pole pro 3 oblasti: Text - Like před textem - Like za textem

        ' Hledani textu
        For Znak As Double = 1 To Len(Retezec_)

            ' Získání 1. znaku
            ZnakP = Mid(Retezec_, CInt(Znak), 1)

            Select Case ZnakP
                Case """"
                    ' Vyhledavani fraze
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        First = False
                    End If
                    If SearchPlus Then
                        SearchPlus = False
                    Else
                        SearchPlus = True
                        Sd(1, Point) = "="
                        Sd(2, Point) = "="
                    End If
                Case "?"
                    ' Vyhledavani mezery
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        Sd(1, Point) = ""
                        Sd(2, Point) = ""
                        Sd(3, Point) = "?"
                        First = False
                    Else
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        End If
                    End If
                Case "+"
                    ' Vyhledavani v konkretním slově
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        Sd(1, Point) = ""
                        Sd(2, Point) = ""
                        Sd(3, Point) = ""
                        First = False
                    Else
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        End If
                    End If
                Case "-"
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        Sd(1, Point) = "-"
                        Sd(2, Point) = "-"
                        Sd(3, Point) = ""
                        First = False
                    Else
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        End If
                    End If
                Case "*"
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        First = False
                        Sd(1, Point) = "*"
                        Sd(2, Point) = "o"
                    Else
                        ' Hledani v podslovech zacatek nebo cast slova
                        If SearchPlus Then
                            Sd(0, Point) += ZnakP
                        Else
                            If Sd(2, Point) = "o" Then
                                Sd(1, Point) = "*"
                            Else
                                Sd(1, Point) = "="
                            End If
                            Sd(2, Point) = "*"
                        End If
                    End If
                ' Unlike SplitSearch, every unquoted space advances the term index, even when no
                ' term has started since the last space.
                Case " "
                    If SearchPlus Then
                        ' Vyhledavani s mezerami ve hledanect fraze
                        Sd(0, Point) += ZnakP
                    Else
                        First = True
                        Point += 1
                    End If
                Case Else
                    If First Then
                        ReDim Preserve Sd(3, Point)
                        First = False
                    End If
                    Sd(0, Point) += ZnakP
                    If Sd(1, Point) = "" Then Sd(1, Point) = "*"
                    If Sd(2, Point) = "" Then Sd(2, Point) = "*"
            End Select
        Next

        For Point = 0 To UBound(Sd, 2)

            SearchTextComplete += Polozka_

            Select Case Sd(1, Point)
                Case "*"
                    SearchTextComplete += " LIKE Upper('%"
                Case "-"
                    SearchTextComplete += " NOT LIKE Upper('%"
                Case Else
                    SearchTextComplete += " LIKE Upper('"
            End Select

            SearchTextComplete += Replace(Sd(0, Point), "'", "''")

            Select Case Sd(2, Point)
                Case "*"
                    SearchTextComplete += "%')"
                Case "-"
                    SearchTextComplete += "%')"
                Case Else
                    SearchTextComplete += "')"
            End Select

            If Point < UBound(Sd, 2) Then
                If mZakazaneSuroviny_ Then
                    SearchTextComplete += " AND " ' Do této podmínky nezasahovat dle pokynů!
                Else
                    Dim mPoleMezer As String = Sd(3, Point)
                    If mPoleMezer = "?" Then
                        SearchTextComplete += " OR "
                    Else
                        ' === OR ve vyhledávání ===
                        SearchTextComplete += " OR "
                    End If
                End If
            End If

        Next

        Return SearchTextComplete

    End Function

#End Region

#Region "Updatovací Funkce"

    ''' <summary>
    ''' The Verze argument is not used; the function returns the fixed string "aaa".
    ''' </summary>
    Function KontrolaAktualizace(ByVal Verze As String) As String

        ' Kontrola aktualizace databáze - nahrazena kontrolou verze, poté přejmenována na ZnamaVerze

        KontrolaAktualizace = "aaa"

    End Function

#End Region

#Region "Kontrolní funkce"

    ''' <summary>
    ''' Resolves a picture path for display, with fallbacks in App.Path. A path ending in a
    ''' backslash names no file and gives Null.gif. A missing file, or any exception while checking,
    ''' gives ErrorPicture.jpg.
    ''' </summary>
    Function mValidPicture(ByVal mPicture As String) As String

        ' Kontrola existence obrázku

        Try
            If Right(mPicture, 1) <> "\" Then
                If File.Exists(mPicture) Then
                    Return mPicture
                Else
                    Return App.Path & "\ErrorPicture.jpg"
                End If
            Else
                Return App.Path & "\Null.gif"
            End If
        Catch
            Return App.Path & "\ErrorPicture.jpg"
        End Try

    End Function

#End Region

#Region "Funkce pro načítání závislostí"

    ''' <summary>
    ''' Declared without a return type, so under Option Strict Off it returns the same CheckBox as
    ''' Object, with its state already set.
    ''' </summary>
    Function FCheckUncheck(ByVal mCheckBox As System.Windows.Forms.CheckBox, ByVal mHodnota As Boolean)

        ' Slouží pro načítání z firebirdu - True = Checked 

        If mHodnota Then
            mCheckBox.CheckState = CheckState.Checked
        Else
            mCheckBox.CheckState = CheckState.Unchecked
        End If

        Return mCheckBox

    End Function

    ''' <summary>
    ''' Returns -1 when nothing is selected. In FullRowSelect mode only column 0 is checked, and the
    ''' first selected row wins.
    ''' </summary>
    Function FSelectRowGrid(ByVal mGrid As DataGridView) As Integer

        ' Vraci index označeného RADKU v DataGridView

        Dim XRow As Integer = -1

        ' Row
        If mGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            For i As Integer = 0 To mGrid.Rows.Count - 1 Step 1
                If mGrid.Item(0, i).Selected Then
                    XRow = i
                    Exit For
                End If
            Next
        Else
            ' Exit For leaves only the row loop, so the scan carries on to later columns. If cells
            ' (0,2) and (3,5) are both selected, the result is 5: the first selected row in the
            ' last column that has a selection.
            For i As Integer = 0 To mGrid.Columns.Count - 1 Step 1
                For z As Integer = 0 To mGrid.Rows.Count - 1 Step 1
                    If mGrid.Item(i, z).Selected Then
                        XRow = z
                        Exit For
                    End If
                Next
            Next
        End If

        Return XRow

    End Function

    ''' <summary>
    ''' Returns the position as "row,column" text, or "-1". In FullRowSelect mode the column part is
    ''' fixed at 2. When there is no current row but the grid has rows, the result is "1,2". In
    ''' other modes, both a current row and a current cell are needed.
    ''' </summary>
    Function FSelectCellGrid(ByVal mGrid As DataGridView) As String

        ' Vraci pozici buňky v datagridview -

        Dim XCellGrid As String = "-1"
        Dim mRowIndex, mCellIndex As Integer

        If mGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            If Not mGrid.CurrentRow Is Nothing Then
                mRowIndex = mGrid.CurrentRow.Index
                XCellGrid = mRowIndex & "," & 2
            Else
                If mGrid.RowCount > 0 Then
                    XCellGrid = 1 & "," & 2
                End If
            End If
        Else
            If Not mGrid.CurrentRow Is Nothing And Not mGrid.CurrentCell Is Nothing Then
                mRowIndex = mGrid.CurrentRow.Index
                mCellIndex = mGrid.CurrentCell.ColumnIndex
                XCellGrid = mRowIndex & "," & mCellIndex
            End If
        End If

        Return XCellGrid

    End Function

    ''' <summary>
    ''' Stores the current row index in the shared mGridRowIndex and returns whether the grid has a
    ''' usable row. With no current row, the index is set to 0, and the result is True only if the
    ''' grid has any rows.
    ''' </summary>
    Function mIndexCellGrid(ByVal mGrid As DataGridView) As Boolean

        ' Vraci pozici buňky v datagridview -

        If Not mGrid.CurrentRow Is Nothing Then
            mGridRowIndex = mGrid.CurrentRow.Index
            Return True
        Else
            mGridRowIndex = 0
            If mGrid.RowCount > 0 Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

#End Region

End Module
