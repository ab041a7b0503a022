''' <summary>
''' Runs a Windows Forms window over a Firebird table named Callendar, whose rows tie a date (stored
''' as the integer from eDateToInteger), a dish number 0 to 2, an rOrder value and a recipe id
''' (rParentID). When a date is picked in MonthCalendar1, tab 0 shows that day in three dish lists
''' and tab 1 shows a Monday-to-Sunday summary in seven day lists; both renderers also fill the
''' CashCallendarRecipes rows and Period. RefreshDayMenu stores each day-list entry's Callendar rID
''' in mDayRecords, and the remove, move, edit, show and add actions turn a list index into a
''' database row through it, so they depend on the day lists having been drawn by RefreshDayMenu.
''' Changes are written straight to the database and are followed by GetLoadBoldDay and a redraw so
''' the bold dates and the lists match the stored rows. The week view skips a redraw while mLastDate
''' already holds the week's Monday, and a tab switch clears mLastDate to force one.
''' </summary>
Public Class FCallendar
    ''' <summary>
    ''' Monday of the week last drawn by RefreshWeekMenu or ShowRecMenu; a new date in the same week
    ''' skips the redraw, and setting this to Nothing makes the next call redraw.
    ''' </summary>
    Public mLastDate As Date
    ''' <summary>
    ''' Callendar rIDs behind the day view, indexed (dish 0 to 2, position in that dish's list), so
    ''' mDayRecords(d, n) is the row shown as item n of dish d's list; rebuilt by each
    ''' RefreshDayMenu and kept aligned by MoveUp, MoveDown and RemoveItem.
    ''' </summary>
    Public mDayRecords(,) As String

    Private Sub FCallendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Localisation and the tooltips for the two groups of seven day buttons run only while the
        ' caption equals "_Kalendar"; bold dates and the first day view are loaded in every case.
        If Me.Text = "_Kalendar" Then
            Functions.LokalForm(Me)
            ToolTip.SetToolTip(Button22, Lng("CAL00026"))
            ToolTip.SetToolTip(Button23, Lng("CAL00026"))
            ToolTip.SetToolTip(Button4, Lng("CAL00026"))
            ToolTip.SetToolTip(Button6, Lng("CAL00026"))
            ToolTip.SetToolTip(Button8, Lng("CAL00026"))
            ToolTip.SetToolTip(Button25, Lng("CAL00026"))
            ToolTip.SetToolTip(Button27, Lng("CAL00026"))
            ToolTip.SetToolTip(Button11, Lng("CAL00032"))
            ToolTip.SetToolTip(Button2, Lng("CAL00032"))
            ToolTip.SetToolTip(Button3, Lng("CAL00032"))
            ToolTip.SetToolTip(Button5, Lng("CAL00032"))
            ToolTip.SetToolTip(Button7, Lng("CAL00032"))
            ToolTip.SetToolTip(Button24, Lng("CAL00032"))
            ToolTip.SetToolTip(Button26, Lng("CAL00032"))
            ToolTip.SetToolTip(Button29, Lng("CAL00033"))
            ToolTip.SetToolTip(Button28, Lng("CAL00034"))
        End If
        '
        Call GetLoadBoldDay()
        ' The window opens on the day view of the calendar's initial selection, after the bold
        ' dates so both reflect the same data.
        Call RefreshDayMenu(MonthCalendar1.SelectionRange.Start)
        '
        GlobalProcedurs.SendGAnalytics("FCallendar", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' Also raised by SetDate in ShowItem and the next/previous buttons; it redraws whichever tab
    ''' is active.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        If TabControl1.SelectedIndex = 1 Then
            Call RefreshWeekMenu(e.Start)
        Else
            Call RefreshDayMenu(e.Start)
        End If
    End Sub

    ''' <summary>
    ''' Bolds every date that has at least one Callendar row; GROUP BY rDate yields one row per
    ''' distinct date.
    ''' </summary>
    Public Sub GetLoadBoldDay()
        Dim i As Long
        Dim mData() As String = Firebird.SelectSQLArray("SELECT rDate FROM Callendar GROUP BY rDate")
        Dim mDateTime(UBound(mData)) As Date
        ' Zobrazení dní ve kterých je v kalendáři naplánován recept
        For i = 0 To UBound(mData)
            ' Blank strings are skipped, leaving that slot at the default Date value.
            If mData(i) <> "" Then
                mDateTime(i) = eIntegerToDate(mData(i))
            End If
        Next i
        ' When the first slot is still the default Date (no usable dates came back), bolding is
        ' cleared instead of bolding that default date.
        If mDateTime(0) <> "1.1.0001 0:00:00" Then
            MonthCalendar1.BoldedDates = mDateTime
        Else
            MonthCalendar1.BoldedDates = New Date() {}
        End If
    End Sub

    ''' <summary>
    ''' Draws one date into the three dish lists with one query per dish ordered by rOrder; the LEFT
    ''' JOIN keeps calendar rows whose recipe does not join, so such a row shows a blank name but
    ''' keeps its rID.
    ''' </summary>
    Public Sub RefreshDayMenu(ByVal mDate As Date)
        Dim i As Integer
        Dim xList As ListBox
        Dim xText(2) As String
        '
        Label11.Text = mDate
        ' Seven slots are allocated per dish row, but the day view fills only slot 0 with the date
        ' and that dish's names joined by "<br>".
        ReDim CashCallendarRecipes.Row1(6)
        ReDim CashCallendarRecipes.Row2(6)
        ReDim CashCallendarRecipes.Row3(6)
        CashCallendarRecipes.Period = mDate
        CashCallendarRecipes.Row1(0).DateText = mDate
        CashCallendarRecipes.Row2(0).DateText = mDate
        CashCallendarRecipes.Row3(0).DateText = mDate
        ' Výpis receptů v daném dnu
        ReDim mDayRecords(2, 0)
        For i = 0 To 2
            Dim mData(,) As String = Firebird.SelectSQLArrayExpanded("SELECT R.rName, A.rID FROM Callendar A LEFT JOIN Recipe R ON A.rParentID = R.rID WHERE A.rDate = " & eDateToInteger(mDate) & " AND A.rDish = " & i & " ORDER BY A.rOrder")
            Select Case i
                Case 0
                    xList = List_snidane
                Case 1
                    xList = List_Obed
                Case Else
                    xList = List_Vecere
            End Select
            xList.Items.Clear()
            '
            Dim y As Integer = -1
            Dim x As Integer
            For x = 0 To UBound(mData, 2)
                ' Rows with a blank rID add nothing, so y stays the index of the item just added
                ' and mDayRecords(i, y) always belongs to xList.Items(y).
                If Trim(mData(1, x)) <> "" Then
                    y += 1
                    If UBound(mDayRecords, 2) < y Then
                        ReDim Preserve mDayRecords(2, y)
                    End If
                    xList.Items.Add(mData(0, x))
                    ' E.g. names A and B build "A<br>B<br>", which RemoveLastSeparator below turns
                    ' into "A<br>B".
                    xText(i) = xText(i) & mData(0, x) & "<br>"
                    mDayRecords(i, y) = mData(1, x)
                End If
            Next x
            Select Case i
                Case 0
                    CashCallendarRecipes.Row1(0).Recipes = RemoveLastSeparator(xText(i), "<br>")
                Case 1
                    CashCallendarRecipes.Row2(0).Recipes = RemoveLastSeparator(xText(i), "<br>")
                Case 2
                    CashCallendarRecipes.Row3(0).Recipes = RemoveLastSeparator(xText(i), "<br>")
            End Select
        Next i
    End Sub

    ''' <summary>
    ''' Finds the Monday of mDate's week, loads every Callendar row from Monday to Sunday in one
    ''' query, and writes one line per filled dish per day, such as "OBĚD: A; B", into the seven day
    ''' lists.
    ''' </summary>
    Public Sub RefreshWeekMenu(ByVal mDate As Date)
        Dim i, x As Integer
        Dim xList As ListBox
        Dim mDateShow, xDate As Date
        Dim xText As String
        Dim xTextRow(6, 2) As String
        '
        CashCallendarRecipes.Period = ""
        ' DayOfWeek counts Sunday as 0, so Monday to Saturday give 0 to 5 and step back that many
        ' days, while Sunday gives -1, hits Case Else and steps back 6; e.g. Wednesday gives 2, x
        ' = -2, the Monday two days earlier.
        Select Case mDate.DayOfWeek - 1
            Case 0 : x = 0
            Case 1 : x = -1
            Case 2 : x = -2
            Case 3 : x = -3
            Case 4 : x = -4
            Case 5 : x = -5
            Case Else : x = -6
        End Select
        mDateShow = DateAdd(DateInterval.Day, x, mDate)
        ' Redraws only when the week changed or the day tab is active;
        ' TabControl1_SelectedIndexChanged clears mLastDate first, so a tab switch always passes
        ' this test.
        If mLastDate <> mDateShow Or TabControl1.SelectedIndex = 0 Then
            ReDim CashCallendarRecipes.Row1(6)
            ReDim CashCallendarRecipes.Row2(6)
            ReDim CashCallendarRecipes.Row3(6)
            '
            mLastDate = mDateShow
            Dim mDateShowInteger As Integer = eDateToInteger(mDateShow)
            ' x + 6 days from mDate is the Sunday that closes the week.
            xDate = DateAdd(DateInterval.Day, x + 6, mDate.Date)
            For i = 0 To 6
                ' Adding i to Monday's integer form treats consecutive days as consecutive
                ' integers, the same assumption the day-slot mapping below makes.
                CashCallendarRecipes.Row1(i).DateText = eIntegerToDate(mDateShowInteger + i)
                CashCallendarRecipes.Row2(i).DateText = eIntegerToDate(mDateShowInteger + i)
                CashCallendarRecipes.Row3(i).DateText = eIntegerToDate(mDateShowInteger + i)
            Next i
            ' Vypiset recepty z kalendare
            List_Po.Items.Clear()
            List_Ut.Items.Clear()
            List_St.Items.Clear()
            List_Ct.Items.Clear()
            List_Pa.Items.Clear()
            List_So.Items.Clear()
            List_Ne.Items.Clear()
            Label11.Text = mDateShow & " - " & xDate & " (" & mDate & ")"
            CashCallendarRecipes.Period = mDateShow & " - " & xDate
            Dim xShowDate As String
            ' The strict comparisons against start minus 1 and end plus 1 make the range include
            ' both Monday and Sunday; sorting by date, dish and order makes names append in
            ' display order.
            Dim mData(,) As String = Firebird.SelectSQLArrayExpanded("SELECT R.rName, A.rDish, A.rDate FROM Callendar A LEFT JOIN Recipe R ON A.rParentID = R.rID WHERE A.rDate > " & (eDateToInteger(mDateShow) - 1) & " AND A.rDate < " & (eDateToInteger(xDate) + 1) & " ORDER BY A.rDate ASC, A.rDish ASC, A.rOrder ASC")
            For i = 0 To UBound(mData, 2)
                xShowDate = mData(2, i)
                ' Maps the row's date to a day slot by its offset from Monday; any date not
                ' matching Monday to Saturday lands in slot 6.
                Select Case xShowDate
                    Case (mDateShowInteger)
                        x = 0
                    Case (mDateShowInteger + 1)
                        x = 1
                    Case (mDateShowInteger + 2)
                        x = 2
                    Case (mDateShowInteger + 3)
                        x = 3
                    Case (mDateShowInteger + 4)
                        x = 4
                    Case (mDateShowInteger + 5)
                        x = 5
                    Case Else
                        x = 6
                End Select
                ' rDish is used directly as the column index, so it has to be 0, 1 or 2; names in
                ' one cell are joined with "; ".
                xTextRow(x, mData(1, i)) = xTextRow(x, mData(1, i)) & mData(0, i) & "; "
            Next i
            ' Outer loop walks days 0 to 6, inner loop dishes 0 to 2, so each day list gets its
            ' lines in dish order.
            For i = 0 To UBound(xTextRow)
                Select Case i
                    Case 0
                        xList = List_Po
                    Case 1
                        xList = List_Ut
                    Case 2
                        xList = List_St
                    Case 3
                        xList = List_Ct
                    Case 4
                        xList = List_Pa
                    Case 5
                        xList = List_So
                    Case Else
                        xList = List_Ne
                End Select
                For x = 0 To UBound(xTextRow, 2)
                    Select Case x
                        Case 0 : xText = "SNÍDANĚ: "
                        Case 1 : xText = "OBĚD: "
                        Case Else : xText = "VEČEŘE: "
                    End Select
                    '
                    xTextRow(i, x) = RemoveLastSeparator(xTextRow(i, x), "; ")
                    ' A dish with no recipes leaves its cell Nothing and adds no line; only filled
                    ' dishes are also copied into CashCallendarRecipes for that day.
                    If xTextRow(i, x) IsNot Nothing Then
                        If xTextRow(i, x) <> "" Then
                            xList.Items.Add(xText & xTextRow(i, x))
                            Select Case x
                                Case 0
                                    CashCallendarRecipes.Row1(i).Recipes = xTextRow(i, x)
                                Case 1
                                    CashCallendarRecipes.Row2(i).Recipes = xTextRow(i, x)
                                Case 2
                                    CashCallendarRecipes.Row3(i).Recipes = xTextRow(i, x)
                            End Select
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' An alternative week renderer with the same Monday calculation and mLastDate check as
    ''' RefreshWeekMenu, but it queries each day and dish separately (21 queries on a redraw), takes
    ''' dish headings from Lng, and for the day equal to mDateSelect also fills the three dish
    ''' lists. It touches neither mDayRecords nor CashCallendarRecipes.
    ''' </summary>
    Public Sub ShowRecMenu(ByVal mDateSelect As Date)
        Dim i, y, x As Integer
        Dim xList As ListBox
        Dim mDateShow, xDate As Date
        Dim xText As String
        '
        ' Vymazat vsechny recepty ze seznamu
        List_Po.Items.Clear()
        List_Ut.Items.Clear()
        List_St.Items.Clear()
        List_Ct.Items.Clear()
        List_Pa.Items.Clear()
        List_So.Items.Clear()
        List_Ne.Items.Clear()
        Select Case mDateSelect.DayOfWeek - 1
            Case 0 : y = 0
            Case 1 : y = -1
            Case 2 : y = -2
            Case 3 : y = -3
            Case 4 : y = -4
            Case 5 : y = -5
            Case Else : y = -6
        End Select
        mDateShow = DateAdd(DateInterval.Day, y, mDateSelect.Date)
        If mLastDate <> mDateShow Or TabControl1.SelectedIndex = 0 Then
            mLastDate = mDateShow
            Label11.Text = mDateShow & " - " & DateAdd(DateInterval.Day, y + 6, mDateSelect.Date) & " (" & mDateSelect & ")"
            List_Po.Items.Clear()
            List_Ut.Items.Clear()
            List_St.Items.Clear()
            List_Ct.Items.Clear()
            List_Pa.Items.Clear()
            List_So.Items.Clear()
            List_Ne.Items.Clear()
            List_snidane.Items.Clear()
            List_Obed.Items.Clear()
            List_Vecere.Items.Clear()
            For x = 0 To 6
                xDate = DateAdd(DateInterval.Day, x, mDateShow)
                For i = 0 To 2
                    Dim mData() As String = Firebird.SelectSQLArray("SELECT R.rName FROM Callendar A LEFT JOIN Recipe R ON A.rParentID = R.rID WHERE A.rDate = " & eDateToInteger(xDate) & " AND A.rDish = " & i & " ORDER BY A.rOrder")
                    Select Case x
                        Case 0 : xList = List_Po
                        Case 1 : xList = List_Ut
                        Case 2 : xList = List_St
                        Case 3 : xList = List_Ct
                        Case 4 : xList = List_Pa
                        Case 5 : xList = List_So
                        Case 6 : xList = List_Ne
                        Case Else : xList = List_Ne
                    End Select
                    xText = ""
                    For y = 0 To UBound(mData)
                        If mData(y) <> "" Then
                            xText = xText & mData(y) & "; "
                        End If
                    Next y
                    xText = RemoveLastSeparator(xText, "; ")
                    If Trim(xText) <> "" Then
                        Select Case i
                            Case 0 : xList.Items.Add(UCase(Lng("CAL00004")) & ": " & xText)
                            Case 1 : xList.Items.Add(UCase(Lng("CAL00005")) & ": " & xText)
                            Case 2 : xList.Items.Add(UCase(Lng("CAL00006")) & ": " & xText)
                        End Select
                    End If
                    '
                    If xDate = mDateSelect Then
                        Select Case i
                            Case 0 : xList = List_snidane
                            Case 1 : xList = List_Obed
                            Case 2 : xList = List_Vecere
                        End Select
                        For y = 0 To UBound(mData)
                            If mData(y) <> "" Then
                                xList.Items.Add(mData(y))
                            End If
                        Next y
                    End If
                Next i
            Next x
        End If
    End Sub

    ''' <summary>
    ''' Clearing mLastDate makes the week renderer's change test pass, so the chosen tab always
    ''' draws fresh; the Google calendar button reads only the day lists and is enabled only on the
    ''' day tab.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        mLastDate = Nothing
        If TabControl1.SelectedIndex = 1 Then
            Call RefreshWeekMenu(MonthCalendar1.SelectionRange.Start)
            Button_AddGoogleCallendar.Enabled = False
        Else
            Call RefreshDayMenu(MonthCalendar1.SelectionRange.Start)
            Button_AddGoogleCallendar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected entry of one dish list after a Yes/No confirmation, finding its row
    ''' through mDayRecords.
    ''' </summary>
    Public Sub RemoveItem(ByVal mListBox As ListBox, ByVal mDish As Integer)
        If mListBox.SelectedIndex > -1 Then
            If MsgBox(Lng("CAL00017") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("CAL00018")) = MsgBoxResult.Yes Then
                Dim xInteger, x As Integer
                xInteger = mListBox.SelectedIndex
                ExecuteSQL("DELETE FROM Callendar WHERE rID = " & mDayRecords(mDish, xInteger), False)
                mListBox.Items.RemoveAt(xInteger)
                ' Shifts later ids left by one and blanks the last column; e.g. ids (5, 7, 9) with
                ' index 0 deleted become (7, 9, 9) in the loop and then (7, 9, "").
                For x = xInteger To UBound(mDayRecords, 2) - 1
                    mDayRecords(mDish, x) = mDayRecords(mDish, x + 1)
                Next x
                mDayRecords(mDish, x) = ""
                ' Bold dates are reloaded because the deleted row may have been the date's last
                ' one, and RefreshDayMenu then rebuilds the lists and mDayRecords from the
                ' database.
                GetLoadBoldDay()
                Call RefreshDayMenu(MonthCalendar1.SelectionRange.Start)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the selected entry with the one above it; SelectedIndex &gt; 0 guarantees that item
    ''' exists, and the selection follows the moved entry.
    ''' </summary>
    Public Sub MoveUp(ByVal mListBox As ListBox, ByVal mDish As Integer)
        If mListBox.SelectedIndex > 0 Then
            Dim xOrder(0 To 1) As Integer
            Dim xInteger As Integer
            xInteger = mListBox.SelectedIndex
            xOrder(0) = Firebird.SelectSQL("SELECT rOrder FROM Callendar WHERE rID = " & mDayRecords(mDish, xInteger))
            xOrder(1) = Firebird.SelectSQL("SELECT rOrder FROM Callendar WHERE rID = " & mDayRecords(mDish, xInteger - 1))
            ' The two neighbours swap their stored rOrder values, and the list texts and their
            ' mDayRecords ids are swapped below without a reload. When both rows hold the same
            ' rOrder, the stored order does not change.
            ExecuteSQL("UPDATE Callendar SET rOrder = " & xOrder(1) & " WHERE rID = " & mDayRecords(mDish, xInteger), False)
            ExecuteSQL("UPDATE Callendar SET rOrder = " & xOrder(0) & " WHERE rID = " & mDayRecords(mDish, xInteger - 1), False)
            Dim x As String = mListBox.Items(xInteger).ToString
            Dim y As String = mListBox.Items(xInteger - 1).ToString
            mListBox.Items(xInteger) = y
            mListBox.Items(xInteger - 1) = x
            Dim z As String = mDayRecords(mDish, xInteger)
            mDayRecords(mDish, xInteger) = mDayRecords(mDish, xInteger - 1)
            mDayRecords(mDish, xInteger - 1) = z
            mListBox.SelectedIndex = xInteger - 1
        End If
    End Sub

    ''' <summary>
    ''' Mirror of MoveUp toward the end of the list; the condition requires a selection that is not
    ''' the last item, so index + 1 is valid.
    ''' </summary>
    Public Sub MoveDown(ByVal mListBox As ListBox, ByVal mDish As Integer)
        If mListBox.SelectedIndex > -1 AndAlso mListBox.SelectedIndex < mListBox.Items.Count - 1 Then
            Dim xOrder(0 To 1) As Integer
            Dim xInteger As Integer
            xInteger = mListBox.SelectedIndex
            ' Both rOrder values are read before either update, so the second UPDATE still writes
            ' the first row's original value.
            xOrder(0) = Firebird.SelectSQL("SELECT rOrder FROM Callendar WHERE rID = " & mDayRecords(mDish, xInteger))
            xOrder(1) = Firebird.SelectSQL("SELECT rOrder FROM Callendar WHERE rID = " & mDayRecords(mDish, xInteger + 1))
            ExecuteSQL("UPDATE Callendar SET rOrder = " & xOrder(1) & " WHERE rID = " & mDayRecords(mDish, xInteger), False)
            ExecuteSQL("UPDATE Callendar SET rOrder = " & xOrder(0) & " WHERE rID = " & mDayRecords(mDish, xInteger + 1), False)
            Dim x As String = mListBox.Items(xInteger).ToString
            Dim y As String = mListBox.Items(xInteger + 1).ToString
            mListBox.Items(xInteger) = y
            mListBox.Items(xInteger + 1) = x
            Dim z As String = mDayRecords(mDish, xInteger)
            mDayRecords(mDish, xInteger) = mDayRecords(mDish, xInteger + 1)
            mDayRecords(mDish, xInteger + 1) = z
            ' Keeping the moved entry selected lets repeated clicks keep moving the same recipe.
            mListBox.SelectedIndex = xInteger + 1
        End If
    End Sub

    ''' <summary>
    ''' Prefills FAddCallendar with the selected row's id, its stored date, the dish radio button
    ''' and the entry's text, waits for the modal dialog, then reloads bold dates and the day view
    ''' so any change made there shows.
    ''' </summary>
    Public Sub EditItem(ByVal mListBox As ListBox, ByVal mDish As Integer)
        If mListBox.SelectedIndex > -1 Then
            Dim mDate As Date
            Dim mIndex As Integer
            '
            mIndex = mListBox.SelectedIndex
            ' The date comes from the database row rather than from the calendar selection.
            mDate = eIntegerToDate(Firebird.SelectSQL("SELECT rDate FROM Callendar WHERE rID = " & mDayRecords(mDish, mIndex)))
            '
            With FAddCallendar
                .Text_ID.Text = Me.mDayRecords(mDish, mIndex)
                .Date_Datum.Value = mDate
                Select Case mDish
                    Case 1 : .RadioButton_Obed.Checked = True
                    Case 2 : .RadioButton_Vecere.Checked = True
                    Case Else : .RadioButton_Snidane.Checked = True
                End Select
                .ListBox_Recipes.Items.Clear()
                .ListBox_Recipes.Items.Add(mListBox.Items(mIndex))
                '
                .ShowDialog()
            End With
            '
            GetLoadBoldDay()
            Call RefreshDayMenu(MonthCalendar1.SelectionRange.Start)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the recipe id (rParentID) of the selected calendar row and opens it with
    ''' ShowFullRecipe; a blank id opens nothing.
    ''' </summary>
    Public Sub ShowItemRecipe(ByVal mListBox As ListBox, ByVal mDish As Integer)
        If mListBox.SelectedIndex > -1 Then
            Dim ID As String = ""
            Dim xIndex As Integer
            ' Vytahnout ID receptu
            xIndex = mListBox.SelectedIndex
            ID = Firebird.SelectSQL("SELECT rParentID FROM Callendar WHERE rID = " & mDayRecords(mDish, xIndex))
            If ID <> "" Then
                ShowFullRecipe(ID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Jumps from a week-view day to the day view: mDayItem 0 to 6 is added to the Monday of the
    ''' selected week, e.g. a selected Thursday with mDayItem 5 gives that week's Saturday. On the
    ''' week tab, SetDate's DateChanged finds the same Monday in mLastDate and skips the redraw; the
    ''' tab change then clears it and draws the day.
    ''' </summary>
    Public Sub ShowItem(ByVal mDayItem As Integer)
        Dim y As Integer
        Dim xDate As Date
        Dim mDateSelect As Date = MonthCalendar1.SelectionRange.Start
        Select Case mDateSelect.DayOfWeek - 1
            Case 0 : y = 0
            Case 1 : y = -1
            Case 2 : y = -2
            Case 3 : y = -3
            Case 4 : y = -4
            Case 5 : y = -5
            Case Else : y = -6
        End Select
        Dim mDateToday As Date = DateAdd(DateInterval.Day, y, mDateSelect.Date)
        xDate = DateAdd(DateInterval.Day, mDayItem, mDateToday.Date)
        MonthCalendar1.SetDate(xDate)
        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Collects every recipe id of one dish on the shown day and passes them comma separated to
    ''' FEditMenu with an empty FID. The date is read from the dish's first mDayRecords entry, so an
    ''' empty list does nothing.
    ''' </summary>
    Public Sub AddItemToMenu(ByVal mListBox As ListBox, ByVal mDish As Integer)
        Dim i As Integer
        Dim mID As String
        Dim mRecepts As String
        If mListBox.Items.Count > 0 Then
            mRecepts = ""
            mID = Firebird.SelectSQL("SELECT rDate FROM Callendar WHERE rID = " & mDayRecords(mDish, 0))
            ' A non-numeric rDate result skips the whole action.
            If IsNumeric(mID) Then
                Dim mData(,) As String = Firebird.SelectSQLArrayExpanded("SELECT RPARENTID FROM CALLENDAR WHERE RDATE = " & mID & " AND RDISH = " & mDish)
                If UBound(mData, 2) >= 0 Or mData(0, 0) <> "" Then
                    For i = 0 To UBound(mData, 2)
                        If mData(0, i) <> "" Then
                            mRecepts = mRecepts & mData(0, i) & ","
                        End If
                    Next i
                    mRecepts = RemoveLastSeparator(mRecepts, ",")
                    With FEditMenu
                        .FID.Text = ""
                        .FSelectRecipesID.Text = mRecepts
                        '
                        .ShowDialog()
                    End With
                Else
                    MsgBox(Lng("MAC00003") & "!" & vbNewLine & Lng("MAC00004") & ".", MsgBoxStyle.Exclamation, Lng("EDR00014"))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes a whole dish line of one week-view day: since one line holds all recipes of a dish,
    ''' every Callendar row with that date and dish is removed after confirmation.
    ''' </summary>
    Public Sub DeleteItemDay(ByVal mListBox As ListBox, ByVal mDayItem As Integer)
        Dim y, mDate As Integer
        Dim xDate As Date
        Dim mDateSelect As Date = MonthCalendar1.SelectionRange.Start
        Select Case mDateSelect.DayOfWeek - 1
            Case 0 : y = 0
            Case 1 : y = -1
            Case 2 : y = -2
            Case 3 : y = -3
            Case 4 : y = -4
            Case 5 : y = -5
            Case Else : y = -6
        End Select
        ' Same Monday calculation as ShowItem; mDayItem 0 to 6 picks the day that belongs to the
        ' list.
        Dim mDateToday As Date = DateAdd(DateInterval.Day, y, mDateSelect.Date)
        xDate = DateAdd(DateInterval.Day, mDayItem, mDateToday.Date)
        '
        If mListBox.SelectedIndex > -1 Then
            If MsgBox(Lng("CAL00028") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("CAL00018")) = MsgBoxResult.Yes Then
                Dim xItem As Integer = mListBox.SelectedIndex
                ' mDate holds the dish number here, taken from the line's prefix as written by
                ' RefreshWeekMenu and compared after LCase; the lengths 8, 5 and 7 include the
                ' colon, and it stays 10 when no prefix matches.
                mDate = 10
                If LCase(Strings.Left(mListBox.Items(xItem), 8)) = "snídaně:" Then
                    mDate = 0
                ElseIf LCase(Strings.Left(mListBox.Items(xItem), 5)) = "oběd:" Then
                    mDate = 1
                ElseIf LCase(Strings.Left(mListBox.Items(xItem), 7)) = "večeře:" Then
                    mDate = 2
                End If
                '
                ExecuteSQL("DELETE FROM Callendar WHERE rDate = " & SaveField(xDate, 3) & " AND rDish = " & mDate, False)
                ' The line is removed from the list directly, and the bold dates are reloaded
                ' because the day may now have no entries.
                mListBox.Items.RemoveAt(xItem)

                Call GetLoadBoldDay()
                Call RefreshWeekMenu(MonthCalendar1.SelectionRange.Start)
            End If
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call Me.MoveUp(List_Vecere, 2)
    End Sub

    Private Sub Button19_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call Me.MoveDown(List_Vecere, 2)
    End Sub

    ''' <summary>
    ''' Each week-view day button passes its day's offset from Monday, 0 to 6, matching the day list
    ''' it sits by.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Call Me.ShowItem(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call Me.ShowItem(1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Me.ShowItem(2)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call Me.ShowItem(3)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Call Me.ShowItem(4)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Call Me.ShowItem(5)
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Call Me.ShowItem(6)
    End Sub

    ''' <summary>
    ''' The delete buttons pair each day list with the same 0 to 6 offset, which DeleteItemDay uses
    ''' to compute the date.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Call Me.DeleteItemDay(List_Po, 0)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call Me.DeleteItemDay(List_Ut, 1)
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Call Me.DeleteItemDay(List_St, 2)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call Me.DeleteItemDay(List_Ct, 3)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Call Me.DeleteItemDay(List_Pa, 4)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Call Me.DeleteItemDay(List_So, 5)
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Call Me.DeleteItemDay(List_Ne, 6)
    End Sub

    ''' <summary>
    ''' Moves the selection to the nearest later date with an entry; ascending order makes the first
    ''' returned row the nearest one, and SetDate raises DateChanged so the active tab redraws. A
    ''' blank result leaves the selection as it is.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button28.Click
        Dim xResult As String
        Dim xDateText As Date
        Dim xDate As Date = MonthCalendar1.SelectionRange.Start
        xResult = Firebird.SelectSQL("SELECT rDate FROM Callendar WHERE rDate > " & SaveField(xDate, 3) & " ORDER BY rDate ASC")
        If xResult <> "" Then
            xDateText = eIntegerToDate(xResult)
            MonthCalendar1.SetDate(xDateText)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Button28_Click: descending order makes the first row the nearest earlier date with
    ''' an entry.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button29.Click
        Dim xResult As String
        Dim xDateText As Date
        Dim xDate As Date = MonthCalendar1.SelectionRange.Start
        xResult = Firebird.SelectSQL("SELECT rDate FROM Callendar WHERE rDate < " & SaveField(xDate, 3) & " ORDER BY rDate DESC")
        If xResult <> "" Then
            xDateText = eIntegerToDate(xResult)
            MonthCalendar1.SetDate(xDateText)
        End If
    End Sub

    ' Tisk napozaji na tyden
    Private Sub Button_PrintWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PrintWeek.Click
        ' Preview index 5 is used on the week tab and 6 on the day tab; RecipePreviewHtm builds
        ' that preview and PreviewHtml supplies its HTML to FPrint's browser.
        Dim mIndex As Integer
        Dim eID As Integer
        If TabControl1.SelectedIndex = 1 Then
            eID = 5
        Else
            eID = 6
        End If
        mIndex = eID
        RecipePreviewHtm("-", mIndex)
        FPrint.WebBrowser.DocumentText = PreviewHtml(mIndex)
        FPrint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Gathers recipe ids for the shopping list: on the week tab every row from Monday to Sunday
    ''' inclusive, otherwise only the selected date, ordered by date, dish and order.
    ''' </summary>
    Private Sub Button_AddShoppingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddShoppingList.Click
        Dim mPeriod, mDay As Date
        Dim xRecepts() As String
        Dim i As Integer
        '
        mPeriod = MonthCalendar1.SelectionRange.Start
        If TabControl1.SelectedIndex = 1 Then
            Select Case mPeriod.DayOfWeek - 1
                Case 0 : i = 0
                Case 1 : i = -1
                Case 2 : i = -2
                Case 3 : i = -3
                Case 4 : i = -4
                Case 5 : i = -5
                Case Else : i = -6
            End Select
            ' E.g. a Friday gives i = -4, so mDay is Monday and mPeriod, six days later, is
            ' Sunday.
            mDay = DateAdd(DateInterval.Day, i, mPeriod)
            mPeriod = DateAdd(DateInterval.Day, 6, mDay)
            xRecepts = Firebird.SelectSQLArray("SELECT rParentID FROM Callendar WHERE rDate > " & (eDateToInteger(mDay) - 1) & " AND rDate < " & (eDateToInteger(mPeriod) + 1) & " ORDER BY rDate ASC, rDish ASC, rOrder ASC")
        Else
            xRecepts = Firebird.SelectSQLArray("SELECT rParentID FROM Callendar WHERE rDate = " & (eDateToInteger(mPeriod)) & " ORDER BY rDish ASC, rOrder ASC")
        End If
        '
        mAddRecipesToShoppingList(xRecepts, True)
    End Sub

    ''' <summary>
    ''' Builds a Google Calendar event-template request from the day lists: a Lng heading per
    ''' non-empty dish, one recipe per line, a blank line after each group, and the final double
    ''' newline trimmed.
    ''' </summary>
    Private Sub Button_AddGoogleCallendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddGoogleCallendar.Click
        Dim mPeriod As Date
        Dim mDay, mDayNext As String
        Dim xShowList As String = ""
        Dim xShowRecord As Integer
        '
        mPeriod = MonthCalendar1.SelectionRange.Start
        ' The event spans the selected day to the following day, both formatted yyyyMMdd.
        mDay = Format((mPeriod), "yyyyMMdd")
        mDayNext = Format((DateAdd(DateInterval.Day, 1, mPeriod)), "yyyyMMdd")
        '
        If List_snidane.Items.Count > 0 Then
            xShowList = xShowList & Lng("CAL00004") & ":" & vbNewLine
            For xShowRecord = 0 To List_snidane.Items.Count - 1
                xShowList = xShowList & List_snidane.Items(xShowRecord) & vbNewLine
            Next xShowRecord
            xShowList = xShowList & vbNewLine
        End If
        If List_Obed.Items.Count > 0 Then
            xShowList = xShowList & Lng("CAL00005") & ":" & vbNewLine
            For xShowRecord = 0 To List_Obed.Items.Count - 1
                xShowList = xShowList & List_Obed.Items(xShowRecord) & vbNewLine
            Next xShowRecord
            xShowList = xShowList & vbNewLine
        End If
        If List_Vecere.Items.Count > 0 Then
            xShowList = xShowList & Lng("CAL00006") & ":" & vbNewLine
            For xShowRecord = 0 To List_Vecere.Items.Count - 1
                xShowList = xShowList & List_Vecere.Items(xShowRecord) & vbNewLine
            Next xShowRecord
            xShowList = xShowList & vbNewLine
        End If
        xShowList = RemoveLastSeparator(xShowList, vbNewLine & vbNewLine)
        '
        If xShowList <> "" Then
            OpenUrl("http://www.google.com/calendar/event?action=TEMPLATE&text=" & mGoogleConvert(Lng("CAL00038")) & "&dates=" & mDay & "/" & mDayNext & "&details=" & mGoogleConvert(xShowList) & "&location=&trp=false&sprop=&sprop=name:")
        End If
    End Sub

    ''' <summary>
    ''' Toolbar buttons pair each day-view action with a dish list and its dish number 0, 1 or 2;
    ''' the number must match the list because it picks the mDayRecords row.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call Me.MoveUp(List_snidane, 0)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Call Me.MoveDown(List_snidane, 0)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call Me.EditItem(List_snidane, 0)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Call Me.RemoveItem(List_snidane, 0)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Call Me.MoveUp(List_Obed, 1)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Call Me.MoveDown(List_Obed, 1)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Call Me.EditItem(List_Obed, 1)
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Call Me.RemoveItem(List_Obed, 1)
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Call Me.MoveUp(List_Vecere, 2)
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Call Me.MoveDown(List_Vecere, 2)
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Call Me.EditItem(List_Vecere, 2)
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        Call Me.RemoveItem(List_Vecere, 2)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call Me.AddItemToMenu(List_snidane, 0)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Call Me.AddItemToMenu(List_Obed, 1)
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Call Me.AddItemToMenu(List_Vecere, 2)
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        Call Me.ShowItemRecipe(List_snidane, 0)
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        Call Me.ShowItemRecipe(List_Obed, 1)
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        Call Me.ShowItemRecipe(List_Vecere, 2)
    End Sub
End Class
