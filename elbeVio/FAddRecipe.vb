''' <summary>
''' Lets the user search non-error recipes in FGrid2, mark a set of them, and on OK write their IDs
''' comma-joined into FEditMenu.FSelectRecipesID. The selection lives in mSelectedID, where an empty
''' string marks a freed slot. AddRemoveRecipe toggles entries, and ActualizeSelectInfo compacts the
''' array through ClearSelectID and then shows the count. A row whose column-0 ID is in the array
''' gets a light-blue background from fGridColorItem, and fGridColorSelect reapplies these colours
''' after each reload. Label1 doubles as a busy indicator, and the info icon tracks its text.
''' </summary>
Public Class FAddRecipe
    ''' <summary>
    ''' Each slot holds a recipe ID or "" for a slot freed by a removal; compaction happens only in
    ''' ClearSelectID.
    ''' </summary>
    Public mSelectedID() As String

    Private Sub FAddRecipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.Label1.Text = Lng("EDM00025")
    End Sub
    Private Sub FAddRecipe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Text = "_Výběr receptu" Then LokalForm(Me)   '-- je nutne !
        ' One empty slot makes UBound 0, so the loops below run once and the count shows 0.
        ReDim mSelectedID(0)
        ' As FMain's quick search: Mono lays the empty search box out 0 px wide (AutoSize has already
        ' taken its size here), so its designed width is its minimum.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then ToolStripTextBox1.TextBox.MinimumSize = New Size(300, 0)
        SendGAnalytics("FAddRecipe", "Load", "", "", "")
    End Sub
    
    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        LoadRecipeList()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        mSelectUnSelectRow()
    End Sub
    ''' <summary>
    ''' With mAddId True and a row index given, this toggles the ID: a match is blanked and its row
    ''' whitened. With mAddId True and no index, a match is left alone. A new ID reuses the first
    ''' empty slot, else the array grows by one; e.g. {"5",""} plus "7" gives {"5","7"}, then "9"
    ''' gives {"5","7","9"}. With mAddId False, only the first match is blanked.
    ''' </summary>
    Public Sub AddRemoveRecipe(ByVal mIDRecipe As String, ByVal mAddId As Boolean, Optional ByVal mIndexGrid As Integer = -1)
        Dim ins As Boolean = False, iArr As Integer

        If mAddId = True Then
            For iArr = 0 To UBound(mSelectedID)
                If mSelectedID(iArr) = mIDRecipe Then
                    If Not (mIndexGrid = -1) Then
                        mSelectedID(iArr) = ""
                        fGridColorItem(mIndexGrid, False)
                    End If
                    ins = True : Exit For
                End If
            Next
            If ins = False Then
                For iArr = 0 To UBound(mSelectedID)
                    If mSelectedID(iArr) = "" Then
                        mSelectedID(iArr) = mIDRecipe
                        If Not (mIndexGrid = -1) Then fGridColorItem(mIndexGrid, True)
                        ins = True : Exit For
                    End If
                Next
            End If
            If ins = False Then
                ' No free slot was found, so the array is extended while its existing IDs are
                ' kept.
                ReDim Preserve mSelectedID(UBound(mSelectedID) + 1)
                mSelectedID(UBound(mSelectedID)) = mIDRecipe
                If Not (mIndexGrid = -1) Then fGridColorItem(mIndexGrid, True)
            End If
        Else
            For iArr = 0 To UBound(mSelectedID)
                If mSelectedID(iArr) = mIDRecipe Then
                    mSelectedID(iArr) = ""
                    Exit For
                End If
            Next
        End If

        ' Compacts the array, removing the slots just blanked, and refreshes the count label.
        ActualizeSelectInfo()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Only a Yes answer continues to the reset below.
        If (MsgBox(Lng("EDM00027") & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Lng("EDM00020"))) = MsgBoxResult.Yes Then
        Else
            Exit Sub
        End If

        ReDim mSelectedID(0)
        ActualizeSelectInfo()
        ' Passing True whitens every row first, so rows that were deselected lose their colour.
        fGridColorSelect(True)
    End Sub

    Public Sub ActualizeSelectInfo()
        Dim c As Integer

        ClearSelectID()

        ' The count is 0 both for an array with no elements and for a single empty slot.
        If UBound(mSelectedID) > -1 Then
            If UBound(mSelectedID) = 0 And mSelectedID(0) = "" Then
                c = 0
            Else
                ' After compaction every slot holds an ID, so {"5","9"} counts as 2.
                c = UBound(mSelectedID) + 1
            End If
        Else
            c = 0
        End If
        Me.Label1.Text = Lng("EDM00026") & ": " & c
    End Sub
    ''' <summary>
    ''' Joins the non-empty IDs with commas and splits them again, so freed slots drop out and order
    ''' is kept; e.g. {"5","","9"} becomes "5,9" and then {"5","9"}. An ID that contained a comma
    ''' would be split in two.
    ''' </summary>
    Public Sub ClearSelectID()
        Dim sStr As String = "", iarr As Integer
        For iarr = 0 To UBound(mSelectedID)
            If mSelectedID(iarr) <> "" Then
                If sStr <> "" Then sStr &= ","
                sStr &= mSelectedID(iarr)
            End If
        Next
        mSelectedID = Split(sStr, ",")
    End Sub
    Private Sub FBOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBOK.Click
        Dim sStr As String = "", iArr As Integer
        For iArr = 0 To UBound(mSelectedID)
            If mSelectedID(iArr) <> "" Then
                If sStr <> "" Then sStr &= ","
                sStr &= mSelectedID(iArr)
            End If
        Next
        ' An empty selection writes an empty string.
        FEditMenu.FSelectRecipesID.Text = sStr
        Me.Close()
    End Sub
    Private Sub FTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTimer.Tick
        Dim mLabelOld As String
        ' The timer runs once: it disables itself before the slow grid load.
        Me.FTimer.Enabled = False

        mLabelOld = Label1.Text
        ' Refresh paints the busy text before the blocking load starts.
        Label1.Text = Lng("MAI00121") & "..." : Label1.Refresh()

        ' Unlike LoadRecipeList, this load does not recolour the selected rows.
        LoadSmallRecipesGrid(FGrid2, "180,440", "FROM RECIPE A WHERE A.RISERRORRECIPE <> 1 ORDER BY A.RNAME ASC", False)
        Label1.Text = mLabelOld
    End Sub

    Public Sub LoadRecipeList()
        Dim mLabelOld As String
        FInfoIcon.Visible = False
        mLabelOld = Label1.Text
        Label1.Text = Lng("MAI00121") & "..." : Label1.Refresh()

        If Me.ToolStripTextBox1.Text = "" Then
            LoadSmallRecipesGrid(FGrid2, "180,440", "FROM RECIPE A WHERE A.RISERRORRECIPE <> 1 ORDER BY A.RNAME ASC", False)
        Else
            ' Doubling single quotes keeps the search text inside the SQL literal, e.g. O'Neil
            ' becomes '%O''Neil%'.
            LoadSmallRecipesGrid(FGrid2, "180,440", "FROM RECIPE A WHERE A.RISERRORRECIPE <> 1 AND A.RName like '%" & Replace(ToolStripTextBox1.Text, "'", "''") & "%' ORDER BY A.RNAME ASC", False)
        End If
        Label1.Text = mLabelOld
        ' The reloaded rows get their selection colours back from mSelectedID.
        fGridColorSelect()
    End Sub

    Private Sub ToolStripTextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then LoadRecipeList()
    End Sub

    Private Sub FBStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBStorno.Click
        ' Ending the dialog keeps mSelectedID and leaves FSelectRecipesID untouched.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        FShowRecipe()
    End Sub

    Public Sub FShowRecipe()
        Dim mRow As Integer
        mRow = FSelectRowGrid(FGrid2)
        If mRow > -1 Then
            If FGrid2.Item(0, mRow).Value <> "" Then
                With FView
                    If SelectSQL("SELECT rIsOnlineRecipe FROM Recipe WHERE rID =" & SaveField(FGrid2.Item(0, mRow).Value, "0")) = "1" Then
                        ' probiha nacitani receptu z online
                        .FHtml.Navigate("http://" & SelectSQL("SELECT rWww FROM Recipe WHERE rID =" & SaveField(FGrid2.Item(0, mRow).Value, "0")))
                    Else
                        RecipePreviewHtm(FGrid2.Item(0, mRow).Value, 2)
                        .FHtml.DocumentText = PreviewHtml(2)
                    End If
                    .Text_ID.Text = FGrid2.Item(0, mRow).Value
                    ' Modal, so this method returns only after the preview is closed.
                    .ShowDialog()
                End With
            End If
        End If
    End Sub

    Private Sub FGrid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FGrid2.KeyDown
        ' Insert and Space act like ToolStripButton2 and toggle the current row.
        If e.KeyCode = Keys.Insert Or e.KeyCode = Keys.Space Then
            mSelectUnSelectRow()
        End If
    End Sub
    Private Sub FGrid2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FGrid2.MouseDoubleClick
        FShowRecipe()
    End Sub
    Public Sub fGridColorSelect(Optional ByVal mColorWhite As Boolean = False)
        Dim iArr As Integer, iRows As Integer
        If mColorWhite = True Then
            For iRows = 0 To FGrid2.Rows.Count - 1
                fGridColorItem(iRows, False)
            Next
        End If

        For iRows = 0 To FGrid2.Rows.Count - 1
            For iArr = 0 To UBound(mSelectedID)
                ' Rows match on the column-0 value; one hit is enough, so the inner loop stops
                ' there.
                If FGrid2.Item(0, iRows).Value = mSelectedID(iArr) Then
                    fGridColorItem(iRows, True)
                    Exit For
                End If
            Next
        Next
    End Sub
    Public Sub fGridColorItem(ByVal mIndexGrid As Integer, ByVal mIsSelect As Boolean)
        If mIsSelect = True Then
            ' The selected-row colour, which fGridColorSelect and AddRemoveRecipe also apply
            ' through this method.
            FGrid2.Rows(mIndexGrid).DefaultCellStyle.BackColor = Color.FromArgb(228, 228, 246)
        Else
            FGrid2.Rows(mIndexGrid).DefaultCellStyle.BackColor = Color.White
        End If
    End Sub

    Public Sub mSelectUnSelectRow()
        Dim mRow As Integer
        mRow = FSelectRowGrid(FGrid2)
        ' Passing the row index makes AddRemoveRecipe remove an ID that is already selected.
        If mRow > -1 Then AddRemoveRecipe(FGrid2.Item(0, mRow).Value, True, mRow)
        ' Moving to the next row lets repeated Space presses mark rows one by one. With no current
        ' row (-1), a grid that has rows moves to row 0.
        If FGrid2.RowCount - 1 > mRow Then FGrid2.Item(1, mRow + 1).Selected = True
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        ' The icon shows only while the label holds the EDM00025 text set on Activated.
        If Label1.Text = Lng("EDM00025") Then
            FInfoIcon.Visible = True
        Else
            FInfoIcon.Visible = False
        End If
    End Sub

End Class
