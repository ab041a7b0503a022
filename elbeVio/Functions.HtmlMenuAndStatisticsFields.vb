Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module Functions
	
	''' <summary>
	''' Resolves a template field name to text for the current menu record. Special names map to
	''' application info, categories, subcategory, date, note, time, user fields and tags. Any other
	''' name is read directly through GetFieldValueMenu in upper case. ConvertOutput picks the
	''' display form or the raw value.
	''' </summary>
	Function HtmlPolozkaMenu(ByVal Polozka As String, ByVal IDMenu As String, Optional ByVal ConvertOutput As Boolean = True) As String

		'*********************************************
		'Supported Recipe Fields for Webpages
		'*********************************************
		Dim Temp As String
		Dim setTemp As String
        Dim setHTML As String
        Dim mStr As String

        Temp = ""
		setTemp = ""
		setHTML = ""
		mStr = ""

        Err.Clear()

        ' Reloads only when a non-empty IDMenu differs from the RID already loaded, so repeated
        ' calls for one menu reuse the loaded data.
        If GetFieldValueMenu("RID") <> IDMenu And IDMenu <> "" Then
            NacteniMenuQuick(IDMenu)
        End If

        Select Case UCase(Polozka)
            Case "REKVERSION"
                ' Builds an img tag for Logo.jpg in the application folder followed by the major
                ' and minor version. Major 3 and minor 1 would give " v. 3.1".
                setTemp = "<img border=" & Chr(34) & "0" & Chr(34) & " src=" & Chr(34) & "file:///" & App.Path & "\Logo.jpg" & Chr(34) & " " & "align=" & Chr(34) & "absmiddle" & Chr(34) & ">" & " v. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
            Case "RPATH"
                setTemp = App.PathApplicationData
            Case "RAPPPATH"
                setTemp = App.Path
            Case "RSIZE"
                setTemp = App.TemplateMasterSize

            Case "RCATEGORY"
                ' With ConvertOutput, categories are joined with ", " and "?" stands in when there
                ' are none. The raw form joins with "," and has no placeholder. RCATEGORYLINK
                ' differs only in the last argument.
                If ConvertOutput = True Then
                    setTemp = xFunction.GetCategories(True, True, ", ", False)
                    If setTemp = "" Then
                        setTemp = "?"
                    End If
                Else
                    setTemp = xFunction.GetCategories(True, False, ",", False)
                End If
            Case "RCATEGORYLINK"
                If ConvertOutput = True Then
                    setTemp = xFunction.GetCategories(True, True, ", ", True)
                    If setTemp = "" Then
                        setTemp = "?"
                    End If
                Else
                    setTemp = xFunction.GetCategories(True, False, ",", True)
                End If
            Case "RSUBCATEGORY"
                If ConvertOutput = True Then
                    setTemp = eIDToSubCategory(GetFieldValueMenu("RSUBCATEGORY_ID"))
                Else
                    setTemp = GetFieldValueMenu("RSUBCATEGORY_ID")
                End If
            Case "RSUBCATEGORYNUMBER"
                setTemp = GetFieldValueMenu("RSUBCATEGORY_ID")
            Case "RDATE"
                setTemp = eIntegerToDate(GetFieldValueMenu("RDATE"))
            Case "RNOTE"
                ' Line breaks become <br> so the note keeps its lines in HTML.
                setTemp = ReplacedString(GetFieldValueMenu("RNOTE"), vbNewLine, "<br>")
            Case "RISNOTE"
                ' A note containing only whitespace counts as no note.
                If Trim(GetFieldValueMenu("RNOTE")) = "" Then
                    setTemp = "0"
                Else
                    setTemp = "1"
                End If
            Case "RTIME"
                mStr = GetFieldValueMenu("RTIME")

                ' Under Option Strict Off the stored text is compared numerically, so a zero time
                ' yields "". Otherwise the parts from GF_ConvertTime are joined and zero parts are
                ' omitted: 1 and 30 give "1&nbsp;h 30&nbsp;min", while 0 and 45 give
                ' "45&nbsp;min".
                If mStr = 0 Then
                    setTemp = ""
                Else
                    Dim mH As String
                    Dim mM As String
                    mH = "" : mM = ""

                    GF_ConvertTime(mH, mM, mStr)

                    If mH > 0 Then setTemp = mH & "&nbsp;h "
                    If mM > 0 Then setTemp = setTemp & mM & "&nbsp;min"
                End If

            Case "RUSERITEM1"
                setTemp = mConvertUserFieldToStr(GetFieldValueMenu("RUSERITEM1_ID"), 1)
            Case "RUSERITEM2"
                setTemp = mConvertUserFieldToStr(GetFieldValueMenu("RUSERITEM2_ID"), 2)
            Case "RUSERITEM3"
                setTemp = mConvertUserFieldToStr(GetFieldValueMenu("RUSERITEM3_ID"), 3)

            Case "RSHOWUSERITEM1"
                setTemp = mBoolToInt(App.UserFieldDefVisible1)
            Case "RSHOWUSERITEM2"
                setTemp = mBoolToInt(App.UserFieldDefVisible2)
            Case "RSHOWUSERITEM3"
                setTemp = mBoolToInt(App.UserFieldDefVisible3)

            Case "RUSERITEMNAME1"
                setTemp = App.UserFieldDefName1
            Case "RUSERITEMNAME2"
                setTemp = App.UserFieldDefName2
            Case "RUSERITEMNAME3"
                setTemp = App.UserFieldDefName3

            Case "RTAG"
                ' Tag texts from GetTags are joined with ", ". RTAGLINK differs only in passing
                ' True as the last argument.
                setTemp = UnSplit(GetTags(GetFieldValueMenu("RID"), True, "A.rText", False), ", ")
            Case "RTAGLINK"
                setTemp = UnSplit(GetTags(GetFieldValueMenu("RID"), True, "A.rText", True), ", ")

            Case Else
                setTemp = GetFieldValueMenu(UCase(Polozka))
        End Select

        setHTML = setTemp


        ' Any error left in Err is reported through ShowError and then cleared, and whatever text
        ' was built is still returned.
        If Err.Number <> 0 Then
            ShowError(Lng("ERR00007"), "ERFU94066", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If

        Return setHTML
    End Function

	''' <summary>
	''' Resolves shopping list and weekly menu template fields from CashShoppingList and
	''' CashCallendarRecipes. Names that match no case return "".
	''' </summary>
	Function HtmlPolozkaCallendarShopping(ByVal Polozka As String) As String

        Dim mStr As String
        Dim Temp As String
        Dim setTemp As String
        Dim setHTML As String
        Dim lngCounter As Long
        Dim lngCounter2 As Integer
        Dim Options(1) As Integer

        Temp = ""
        lngCounter2 = 0
        setTemp = ""
        setHTML = ""
        mStr = ""

        Err.Clear()

        'ID are only in a list view need so it is necessary to fix the fieldname
        If LCase(Left(Polozka, 1)) <> "r" Then Polozka = "r" & Polozka

        Select Case UCase(Polozka)
            Case "RSHOPPINGLISTNAME"
                setTemp = CashShoppingList.Name
            Case "RSHOPPINGLISTITEMS", "RSHOPPINGLISTITEMS2"
                Dim Caption As String

                Caption = ""

                ' The second items variant puts a checkbox image from Templates\Files before each
                ' line.
                If UCase(Polozka) = "RSHOPPINGLISTITEMS2" Then Caption = "<img border=" & Chr(34) & "0" & Chr(34) & " src=" & Chr(34) & "file:///" & App.PathApplicationData & "\" & "Templates\Files\checkbox.gif" & Chr(34) & " align=" & Chr(34) & "absmiddle" & Chr(34) & "> "

                ' Each line is the caption followed by quantity and unit in parentheses; a blank
                ' unit or "0" is left out. Caption "Flour", quantity "500" and unit "g" give
                ' "Flour (500 g)<br>". Rows with nothing to show are skipped.
                For lngCounter = 0 To UBound(CashShoppingList.Row)

                    Dim Name As String
                    Dim Quantity As String

                    Name = ""
                    Quantity = ""

                    If Trim(CashShoppingList.Row(lngCounter).Caption) <> "" Then Name = CashShoppingList.Row(lngCounter).Caption
                    If Trim(CashShoppingList.Row(lngCounter).Quantity) <> "" Then Quantity = Quantity & CashShoppingList.Row(lngCounter).Quantity & " "
                    If Trim(CashShoppingList.Row(lngCounter).Unit) <> "" And Trim(CashShoppingList.Row(lngCounter).Unit) <> "0" Then Quantity = Quantity & CashShoppingList.Row(lngCounter).Unit

                    If Quantity <> "" Then Name = Name & " (" & Quantity & ")"
                    If Trim(Name) <> "" Then setTemp = setTemp & Caption & Name & "<br>"

                Next

            Case "RMENUPERIOD"
                setTemp = CashCallendarRecipes.Period


            Case "RMENUDAY"
                setTemp = CashCallendarRecipes.Row1(0).DateText
            Case "RMENUDAY1", "RMENUDAY2", "RMENUDAY3", "RMENUDAY4", "RMENUDAY5", "RMENUDAY6", "RMENUDAY7"

                ' The trailing digit selects the day, so "RMENUDAY3" reads Row1(2). A name without
                ' a digit means day 1.
                setTemp = CashCallendarRecipes.Row1(CInt(VB.Right(Polozka, 1)) - 1).DateText


            Case "RBREAKFAST"
                setTemp = CashCallendarRecipes.Row1(0).Recipes
            Case "RBREAKFAST1", "RBREAKFAST1", "RBREAKFAST2", "RBREAKFAST3", "RBREAKFAST4", "RBREAKFAST5", "RBREAKFAST6", "RBREAKFAST7"

                ' Row1 carries the dates and breakfasts, Row2 the lunches and Row3 the dinners,
                ' each indexed the same way.
                setTemp = CashCallendarRecipes.Row1(CInt(VB.Right(Polozka, 1)) - 1).Recipes


            Case "RLUNCH"
                setTemp = CashCallendarRecipes.Row2(0).Recipes
            Case "RLUNCH1", "RLUNCH2", "RLUNCH3", "RLUNCH4", "RLUNCH5", "RLUNCH6", "RLUNCH7"

                setTemp = CashCallendarRecipes.Row2(CInt(VB.Right(Polozka, 1)) - 1).Recipes

            Case "RDINNER"
                setTemp = CashCallendarRecipes.Row3(0).Recipes
            Case "RDINNER1", "RDINNER2", "RDINNER3", "RDINNER4", "RDINNER5", "RDINNER6", "RDINNER7"
                setTemp = CashCallendarRecipes.Row3(CInt(VB.Right(Polozka, 1)) - 1).Recipes
        End Select

        setHTML = setTemp
        Return setHTML
    End Function
    ''' <summary>
    ''' Resolves statistic and language fields. The COUNT_ and PERCENT_ prefixes take a WHERE
    ''' condition. COUNT and COUNTRECIPEPACK return fixed counts, and LNGURL_ and LNG_ look up
    ''' texts. Any other name becomes an &lt;EK_...&gt; tag.
    ''' </summary>
    Function HtmlPolozka2(ByVal Polozka As String) As String

        Dim SQL As String
        Dim Where As String
        Dim Typ As String
        Dim TotalResult As String
        Dim CountResult As String
        Dim Temp As String
        Dim setTemp As String
        Dim setHTML As String

        SQL = ""
        Where = ""
        Typ = ""
        Temp = ""
        setTemp = ""
        setHTML = ""

        Err.Clear()

        If UCase(VB.Left(Polozka, 6)) = "COUNT_" Then
            ' Typ is lowercased only for matching. The fallback uses the original text after the
            ' prefix as the SQL condition.
            Typ = LCase(VB.Right(Polozka, Len(Polozka) - 6))
            'Define a filter for each recipe origin
            Select Case Typ
                Case "rorigin = 0"
                    ' "rorigin = 0" selects recipes owned by App.Ekucharka_ID; "rorigin = 1"
                    ' selects those with another owner or none.
                    Where = "rOwner_ID = '" & App.Ekucharka_ID & "'"
                Case "rorigin = 1"
                    Where = "rOwner_ID <> '" & App.Ekucharka_ID & "' OR rOwner_ID IS NULL"
                Case Else
                    Where = VB.Right(Polozka, Len(Polozka) - 6)
            End Select
            setHTML = SelectSQL("SELECT count(rID) FROM recipe WHERE " & Where)
        ElseIf UCase(VB.Left(Polozka, 8)) = "PERCENT_" Then
            Typ = LCase(VB.Right(Polozka, Len(Polozka) - 8))

            Select Case Typ
                Case "rorigin = 0"
                    Where = "rOwner_ID = '" & App.Ekucharka_ID & "'"
                Case "rorigin = 1"
                    Where = "rOwner_ID <> '" & App.Ekucharka_ID & "' OR rOwner_ID IS NULL"
                Case Else
                    Where = VB.Right(Polozka, Len(Polozka) - 8)
            End Select

            TotalResult = SelectSQL("SELECT count(rID) FROM recipe")
            CountResult = SelectSQL("SELECT count(rID) FROM recipe WHERE " & Where)

            If TotalResult <> "0" Then
                ' Percent is 100 / total × count, rounded to two places; a total of 200 with a
                ' count of 30 gives 15. A total of "0" returns 0 without dividing.
                setHTML = Math.Round((100 / CInt(TotalResult)) * CInt(CountResult), 2)
            Else
                setHTML = 0
            End If

        Else
            If UCase(Polozka) = "COUNT" Then
                setHTML = SelectSQL("SELECT count(rID) FROM recipe")
            ElseIf UCase(Polozka) = "COUNTRECIPEPACK" Then
                setHTML = SelectSQL("SELECT Count(*) FROM DownloadedPacks")
            ElseIf UCase(VB.Left(Polozka, 7)) = "LNGURL_" Then
                setHTML = mGoogleConvert(Lng(UCase(VB.Right(Polozka, Len(Polozka) - 7))))
            Else
                If UCase(VB.Left(Polozka, 4)) = "LNG_" Then
                    setHTML = Lng(UCase(VB.Right(Polozka, Len(Polozka) - 4)))
                Else
                    ' Drops the first character and uppercases the rest, so "rTitle" becomes
                    ' "<EK_TITLE>". A single-character name is kept whole.
                    If Len(Polozka) > 1 Then
                        setHTML = "<EK_" & UCase(VB.Right(Polozka, Len(Polozka) - 1)) & ">"
                    Else
                        setHTML = "<EK_" & UCase(Polozka) & ">"
                    End If
                End If
            End If
        End If

        If Err.Number <> 0 Then
            ShowError(Lng("ERR00007"), "ERFU94066", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If

        Return setHTML
    End Function

	''' <summary>
	''' Converts in both directions. A numeric input returns the Lng text of that category's stored
	''' name. Otherwise it returns the rID whose Lng text equals Typs exactly, and "" when nothing
	''' matches.
	''' </summary>
	Function TypKategorie(ByVal Typs As String) As String

        Dim Temp As String
        Dim aryResult(,) As String
        Dim lngCounter As Long
        Dim setTyp As String

        Temp = ""
        lngCounter = 0
        setTyp = ""

        Err.Clear()

        If IsNumeric(Typs) Then
            'Actual log is not required considered that the predicted value is in internal format aka. name of category

            Temp = "" : setTyp = ""

            Temp = SelectSQL("Select rCategory FROM Category WHERE rID = " & Typs)
            If Temp <> "" Then
                setTyp = Lng(Temp)
            End If
        Else
            aryResult = SelectSQLArrayExpanded("SELECT rID, rCategory FROM Category Order BY rID")
            ' The array is indexed (column, row), with column 0 holding rID and column 1
            ' rCategory, so UBound of dimension 2 is the last row. The first match wins.
            For lngCounter = 0 To UBound(aryResult, 2)
                'First column contains category ID
                'Second column contains category name

                If Typs = Lng(aryResult(1, lngCounter)) Then
                    setTyp = aryResult(0, lngCounter)
                    Exit For
                End If
            Next lngCounter
        End If

        If Err.Number <> 0 Then
            ShowError(Lng("ERR00006"), "ERFU66147", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If

        Return setTyp
    End Function


End Module
