''' <summary>
''' Lets the user link an ingredient, whose caption sits in TextBox3, to one record of the NUTRITION
''' table, and stores that choice in NUTRITIONLINK. On load the grid is filled by searching for the
''' ingredient's caption, and the currently linked name in TextBox4 is ticked. Ticking,
''' double-clicking or the choose button keeps at most one row ticked through CheckGridCell. The
''' same actions copy that record's values into TextBox4 to TextBox8 through
''' GetIngredientInNutrition. OK then inserts, updates or, after confirmation, deletes the link
''' depending on what TextBox4 holds, and the toolbar search reloads the grid from the typed text.
''' </summary>
Public Class FLinkNutrition

    ' --- Nastavení dialogu
    Private Sub FLinkNutrition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' LokalForm runs only while the caption still holds the designed Czech text.
        If Me.Text = "_Odkaz na nutriční hodnotu suroviny" Then LokalForm(Me)

        ' The toolbar search is cleared before the first load, so LoadNutritionList starts from
        ' the ingredient caption rather than any earlier typed text.
        ToolStripTextBox1.Text = ""
        ' As FMain's quick search: Mono lays the empty search box out 0 px wide (AutoSize has already
        ' taken its size here), so its designed width is its minimum.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then ToolStripTextBox1.TextBox.MinimumSize = New Size(300, 0)
        ' Passing the caption forces first-run behaviour: the linked name is also matched and
        ' shorter prefixes are tried when nothing is found. An empty caption falls back to the
        ' cleared search box and lists every record.
        LoadNutritionList(TextBox3.Text, True)

        SendGAnalytics("FLinkNutrition", "Load", "", "", "")
    End Sub

    ' --- Přepočítání nutriční hodnoty suroviny
    Sub RecalculateNutrition()
        ' Fills the value fields for the ingredient caption itself; elements 2 and 3 go to
        ' TextBox7 and TextBox6, the same crossed order used in RecalculateSelectNutrition.
        Dim xArr(4) As String
        xArr = GetIngredientInNutrition(TextBox3.Text, 0, "")

        TextBox4.Text = xArr(0)
        TextBox5.Text = xArr(1)
        TextBox7.Text = xArr(2)
        TextBox6.Text = xArr(3)
        TextBox8.Text = xArr(4)

        ' Each of the first three text boxes stays editable only while it is empty, so filled
        ' values are locked.
        TextBox1.Enabled = (TextBox1.Text = "")
        TextBox2.Enabled = (TextBox2.Text = "")
        TextBox3.Enabled = (TextBox3.Text = "")
    End Sub

    ' --- Přepočítání nutriční hodnoty vybrané suroviny
    Sub RecalculateSelectNutrition(ByVal mSelectNutrition As String)
        Dim xArr(4) As String
        ' Element 0 goes to TextBox4, which FBOK later writes as NUTRITION_NAME.
        xArr = GetIngredientInNutrition(mSelectNutrition, 0, "")

        TextBox4.Text = xArr(0)
        TextBox5.Text = xArr(1)
        TextBox7.Text = xArr(2)
        TextBox6.Text = xArr(3)
        TextBox8.Text = xArr(4)
    End Sub

    Private Sub FBStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBStorno.Click
        Close()
    End Sub

    Private Sub FBOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBOK.Click
        ' --- Kontrola prázdnoty
        Dim xTempNutrition As String
        ' A non-empty TextBox4 means a nutrition record is chosen and the link should be saved.
        If TextBox4.Text <> "" Then
            ' Nothing is written when a NUTRITION record already carries exactly the ingredient's
            ' caption as its name; the dialog just closes.
            xTempNutrition = SelectSQL("SELECT count(*) FROM NUTRITION WHERE rName = " & SaveField(TextBox3.Text, 0))
            If xTempNutrition = "0" Then
                ' -- Kontrola existence spojení suroviny a nutriční hodnoty
                xTempNutrition = SelectSQL("SELECT count(*) FROM NUTRITIONLINK WHERE INGREDIENTS_CAPTION = " & SaveField(TextBox3.Text, 0) & " AND NUTRITION_NAME = " & SaveField(TextBox4.Text, 0))
                If xTempNutrition = "0" Then
                    ' Each ingredient keeps one link row: an existing link for the caption is
                    ' repointed to the new name, otherwise a new row with RSTATUS 1 is added.
                    ' Relinking an ingredient from one record to another therefore updates its
                    ' single row rather than adding a second.
                    xTempNutrition = SelectSQL("SELECT count(*) FROM NUTRITIONLINK WHERE INGREDIENTS_CAPTION = " & SaveField(TextBox3.Text, 0))
                    If xTempNutrition = "0" Then
                        ExecuteSQL("INSERT INTO NUTRITIONLINK (NUTRITION_NAME, INGREDIENTS_CAPTION, RSTATUS) VALUES (" & SaveField(TextBox4.Text, 0) & ", " & SaveField(TextBox3.Text, 0) & ", 1)", False)
                    Else
                        ExecuteSQL("UPDATE NUTRITIONLINK SET NUTRITION_NAME = " & SaveField(TextBox4.Text, 0) & ", RSTATUS = 1 WHERE INGREDIENTS_CAPTION = " & SaveField(TextBox3.Text, 0), False)
                    End If

                    Close()
                Else
                    Close()
                End If
            Else
                Close()
            End If
        Else
            ' An empty TextBox4 means nothing is chosen; if the ingredient still has a link, the
            ' user is asked before it is deleted, and the dialog closes either way.
            xTempNutrition = SelectSQL("SELECT count(*) FROM NUTRITIONLINK WHERE INGREDIENTS_CAPTION = " & SaveField(TextBox3.Text, 0))
            If xTempNutrition = "0" Then
                Close()
            Else
                If MsgBox(Lng("NUT00007") & "?" & vbNewLine & vbNewLine & Lng("NUT00008"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("GLO00007")) = _
                         MsgBoxResult.Yes Then
                    ExecuteSQL("DELETE FROM NUTRITIONLINK WHERE INGREDIENTS_CAPTION = " & SaveField(TextBox3.Text, 0), False)
                End If

                Close()
            End If
        End If
    End Sub

    ' --- Opravit záznam suroviny
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Proceeds only when mIndexCellGrid returns True; the row to edit is then read from
        ' mGridRowIndex.
        If mIndexCellGrid(FGrid2) Then
            If FGrid2.Item(1, mGridRowIndex).Value <> "" Then

                Dim xArr(4) As String
                xArr = GetIngredientInNutrition(FGrid2.Item(1, mGridRowIndex).Value, 0, "")

                With FEditNutrition
                    .FEditID.Text = xArr(0)
                    .TextBox4.Text = xArr(0)
                    ' Values come back as strings and are converted with mCDbl before they fill
                    ' the numeric editors.
                    .FEnergyValue.Value = mCDbl(xArr(1))
                    .FProteinValue.Value = mCDbl(xArr(2))
                    .FCarbohydrateValue.Value = mCDbl(xArr(3))
                    .FFatValue.Value = mCDbl(xArr(4))
                    .FPieceOfValue.Value = mCDbl(xArr(5))

                    .ShowDialog()

                End With

            End If

        End If

    End Sub

    ' --- Přidat záznam suroviny
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Editor fields are reset so the dialog opens as a new record.
        With FEditNutrition
            .FEditID.Text = ""
            .TextBox4.Text = ""

            .FEnergyValue.Value = 0
            .FProteinValue.Value = 0
            .FCarbohydrateValue.Value = 0
            .FFatValue.Value = 0
            .FPieceOfValue.Value = 0

            ' FReturnID is cleared first, so a non-empty value after ShowDialog means the editor
            ' saved a record, whose values are then shown here.
            .FReturnID.Text = ""
            .ShowDialog()

            If .FReturnID.Text <> "" Then RecalculateSelectNutrition(.FReturnID.Text)
        End With
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SearchNutr()
    End Sub

    ''' <summary>
    ''' A non-empty mSearchText marks the first run regardless of the argument. An empty one takes
    ''' the toolbar text and keeps mFirstRun as passed, which is False for every call from
    ''' SearchNutr, so typed searches never get the linked-name match or prefix fallbacks.
    ''' </summary>
    Sub LoadNutritionList(Optional ByVal mSearchText As String = "", Optional ByVal mFirstRun As Boolean = False)
        Dim xString As String = ""

        ' -- aktualizace hodnoty hledané suroviny
        If mSearchText = "" Then
            mSearchText = ToolStripTextBox1.Text
        Else
            mFirstRun = True
            xString = "%"
        End If

        ' -- donastavení zobrazení
        If mSearchText = "" Then
            LoadSmallNutritionGrid(FGrid2, "300,150,100,100,100", "FROM NUTRITION ORDER BY RNAME ASC", False)
        Else
            ' -- Vyhledávané hodnoty mohou obsahovat mezeru
            Dim xSqlText As String = ""
            xString = "%"
            ' Apostrophes are stripped before SplitSearchOR builds the OR condition on RName from
            ' the search words.
            xSqlText = SplitSearchOR(ReplacedString(mSearchText, "'", ""), "RName", False)

            If TextBox4.Text <> "" And mFirstRun = True Then
                ' On the first run the current linked name is added with doubled apostrophes, so
                ' the linked record is listed even when the caption does not match it.
                xSqlText = xSqlText & " OR RNAME = '" & Replace(TextBox4.Text, "'", "''") & "'"
            End If

            LoadSmallNutritionGrid(FGrid2, "300,150,100,100,100", "FROM NUTRITION WHERE " & xSqlText & " ORDER BY RNAME ASC", False)

            ' -- kontrola zobrazení a v případě nenalezení hledání se zkráceným textem
            If mFirstRun = True Then
            ' With no rows, a single-word search retries as a case-insensitive prefix with its
            ' last character dropped; if still empty, two characters are dropped, for any text.
            ' For example, "Apples" tries "Apple%" and then "Appl%".
            If FGrid2.RowCount = 0 Then
                If InStr(mSearchText, " ") = 0 Then
                    xSqlText = "Upper(RName) like Upper('" & Replace(Microsoft.VisualBasic.Left(mSearchText, Len(mSearchText) - 1), "'", "''") + "%')"
                    LoadSmallNutritionGrid(FGrid2, "300,150,100,100,100", "FROM NUTRITION WHERE " & xSqlText & " ORDER BY RNAME ASC", False)
                End If
            End If
            If FGrid2.RowCount = 0 Then
                xSqlText = "Upper(RName) like Upper('" & Replace(Microsoft.VisualBasic.Left(mSearchText, Len(mSearchText) - 2), "'", "''") + "%')"
                LoadSmallNutritionGrid(FGrid2, "300,150,100,100,100", "FROM NUTRITION WHERE " & xSqlText & " ORDER BY RNAME ASC", False)
            End If

            End If ' -- mFirstRun
        End If

        ' Ticks the row of the currently linked name so the grid reflects TextBox4.
        If TextBox4.Text <> "" Then
            SelectRow(TextBox4.Text)
        End If
    End Sub

    Private Sub ToolStripTextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        ' -- Hledání proběhne po potvrzení klávesou ENTER
        If e.KeyCode = Keys.Enter Then
            SearchNutr()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Works like double-clicking the selected row: tick it alone and load its values.
        If mIndexCellGrid(FGrid2) Then
            If FGrid2.Item(1, mGridRowIndex).Value <> "" Then
                CheckGridCell(mGridRowIndex)
                RecalculateSelectNutrition(FGrid2.Item(1, mGridRowIndex).Value)
            End If
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Clearing TextBox4 and unticking every row removes the choice; OK then offers to delete
        ' any existing link.
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""

        CheckGridCell(-1)
    End Sub

    ' --- Přepočítej nutriční hodnotu
    Private Sub FGrid2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGrid2.CellDoubleClick
        ' Header double-clicks give RowIndex -1 and are ignored.
        If e.RowIndex > -1 Then
            If FGrid2.Item(1, e.RowIndex).Value <> "" Then
                CheckGridCell(e.RowIndex)
                RecalculateSelectNutrition(FGrid2.Item(1, e.RowIndex).Value)
            End If
        End If
    End Sub

    ' --- Nastavení správných zaškrtnutých políček
    Sub CheckGridCell(ByVal mIndex As Integer)
        ' Ticks column 0 of the row at mIndex and unticks all others, keeping at most one row
        ' ticked; -1 or any index outside the rows unticks every row.
        Dim xRowCount As Integer = 0
        With FGrid2
            For xRowCount = 0 To .RowCount - 1
                If xRowCount = mIndex Then
                    .Item(0, xRowCount).Value = True
                Else
                    .Item(0, xRowCount).Value = False
                End If
            Next
        End With
    End Sub

    ' --- Zvolit součást a nastavit zaškrtnutou možnost
    Private Sub FGrid2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGrid2.CellContentClick
        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            ' An unticked row becomes the only ticked one and its values are loaded, while a
            ' ticked row is unticked and the value fields are cleared.
            If FGrid2.Item(0, e.RowIndex).Value = False Then
                CheckGridCell(e.RowIndex)
                RecalculateSelectNutrition(FGrid2.Item(1, e.RowIndex).Value)
            Else
                FGrid2.Item(0, e.RowIndex).Value = False

                TextBox4.Text = ""
                TextBox5.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = ""
                TextBox8.Text = ""
            End If
        End If
    End Sub

    ' --- Nalezení nutriční hodnoty v gridu
    Sub SelectRow(ByVal mNameNutrition As String)
        ' Compares column 1 with the name and ticks only the first equal row; if none matches, the
        ' existing ticks are left unchanged.
        Dim xCount As Integer
        With FGrid2
            For xCount = 0 To .RowCount - 1
                If .Item(1, xCount).Value = mNameNutrition Then
                    CheckGridCell(xCount)
                    Exit For
                End If

            Next
        End With
    End Sub

    ' --- Hledání nutriční hodnoty
    Private Sub SearchNutr()
        ' The button toggles. In search mode it switches to cancel and searches with the typed
        ' text. In cancel mode it clears the box, which resets the button through TextChanged, and
        ' the full list is reloaded.
        If ToolStripButton1.Text <> Lng("GLO00038") Then
            ToolStripButton1.Image = My.Resources.cancelsearch
            ToolStripButton1.Text = Lng("GLO00038")
        Else
            ToolStripTextBox1.Text = ""
        End If
        LoadNutritionList()
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        ' -- Úprava proměnné lupy
        ToolStripButton1.Image = My.Resources.search
        ToolStripButton1.Text = Lng("EDM00021")
    End Sub

End Class
