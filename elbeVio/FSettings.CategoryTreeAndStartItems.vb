' Lets the settings form edit two category trees, an ordered list of start items and the data
' folder location. Each tree can be rearranged with toolbar buttons or Alt+arrow keys, and a save
' pass writes it into the CATEGORY or CATEGORYMENU table. That pass numbers positions with one
' running counter, resolves "new" nodes to numeric IDs and deletes rows whose IDs it did not
' collect in SaveIDs. The start items grid mirrors the USERQUERY table ordered by RORDER, and
' moving an item swaps RORDER values with its neighbour. The grid actions act on the row at
' mGridRowIndex once mIndexCellGrid(FGridStartItem) returns True.
Imports System.IO

Partial Public Class FSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Comma-separated list of category RIDs built during one save pass. It is cleared at the start
    ''' of each save, each item save appends its ID, and the list then feeds the NOT IN delete that
    ''' drops rows for nodes no longer in the tree.
    ''' </summary>
    Private SaveIDs As String
    Friend WithEvents FGridStartItem As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Swaps the node with its next sibling by inserting a clone at Index + 2 and then removing the
    ''' original. The original still holds its slot during the insert, which is why the offset is 2.
    ''' Example with siblings 0..3 and the node at 1: the clone goes to slot 3, giving
    ''' 0,orig,2,clone,3, and after Remove it sits at index 2.
    ''' </summary>
    Sub MoveNodeDown(ByVal Nod As TreeNode)
        Try
            ' The last sibling has no NextNode and stays put. A top-level node has no Parent, so
            ' the Insert raises and the catch shows the exception text.
            If Nod.NextNode IsNot Nothing Then
                ' Clone copies the whole subtree and the node Name, so the CatTreeMove* callers
                ' can find the moved copy again by name.
                Nod.Parent.Nodes.Insert(Nod.Index + 2, CType(Nod.Clone, TreeNode))
                Nod.Remove()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Indents the node by making its clone the last child of its previous sibling. The first child
    ''' has no PrevNode and is left unchanged.
    ''' </summary>
    Sub MoveNodeRight(ByVal Nod As TreeNode)
        Try
            If Nod.PrevNode IsNot Nothing Then
                Nod.PrevNode.Nodes.Add(CType(Nod.Clone, TreeNode))
                Nod.Remove()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Outdents the node by inserting its clone into the grandparent's children directly after its
    ''' former parent (Parent.Index + 1). A node whose parent is top-level has no grandparent and
    ''' stays where it is.
    ''' </summary>
    Sub MoveNodeLeft(ByVal Nod As TreeNode)
        Try
            If Nod.Parent.Parent IsNot Nothing Then
                Nod.Parent.Parent.Nodes.Insert(Nod.Parent.Index + 1, CType(Nod.Clone, TreeNode))
                Nod.Remove()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        CatTreeMoveDown()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        CatTreeMoveLeft()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        CatTreeMoveRight()
    End Sub

    ''' <summary>
    ''' Moves the selected node in FTreeCategory and keeps it selected. BeginUpdate/EndUpdate hide
    ''' the intermediate redraws. The name is captured first because the move replaces the node with
    ''' a clone, and Find(mName, True) then searches every level to reselect the first node with
    ''' that name. The three methods below follow the same pattern.
    ''' </summary>
    Sub CatTreeMoveUp()
        FTreeCategory.BeginUpdate()
        Dim mName As String = FTreeCategory.SelectedNode.Name
        MoveNodeUp(FTreeCategory.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory.SelectedNode = Nod(0)
        FTreeCategory.EndUpdate()
    End Sub

    Sub CatTreeMoveDown()
        FTreeCategory.BeginUpdate()
        Dim mName As String = FTreeCategory.SelectedNode.Name
        MoveNodeDown(FTreeCategory.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory.SelectedNode = Nod(0)
        FTreeCategory.EndUpdate()
    End Sub

    Sub CatTreeMoveLeft()
        FTreeCategory.BeginUpdate()
        Dim mName As String = FTreeCategory.SelectedNode.Name
        MoveNodeLeft(FTreeCategory.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory.SelectedNode = Nod(0)
        FTreeCategory.EndUpdate()
    End Sub

    Sub CatTreeMoveRight()
        FTreeCategory.BeginUpdate()
        Dim mName As String = FTreeCategory.SelectedNode.Name
        MoveNodeRight(FTreeCategory.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory.SelectedNode = Nod(0)
        FTreeCategory.EndUpdate()
    End Sub

    ''' <summary>
    ''' Same capture-move-reselect pattern as CatTreeMoveUp, applied to the second tree
    ''' FTreeCategory2. The three methods below follow the same pattern.
    ''' </summary>
    Sub CatTreeMoveUp2()
        FTreeCategory2.BeginUpdate()
        Dim mName As String = FTreeCategory2.SelectedNode.Name
        MoveNodeUp(FTreeCategory2.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory2.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory2.SelectedNode = Nod(0)
        FTreeCategory2.EndUpdate()
    End Sub

    Sub CatTreeMoveDown2()
        FTreeCategory2.BeginUpdate()
        Dim mName As String = FTreeCategory2.SelectedNode.Name
        MoveNodeDown(FTreeCategory2.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory2.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory2.SelectedNode = Nod(0)
        FTreeCategory2.EndUpdate()
    End Sub

    Sub CatTreeMoveLeft2()
        FTreeCategory2.BeginUpdate()
        Dim mName As String = FTreeCategory2.SelectedNode.Name
        MoveNodeLeft(FTreeCategory2.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory2.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory2.SelectedNode = Nod(0)
        FTreeCategory2.EndUpdate()
    End Sub

    Sub CatTreeMoveRight2()
        FTreeCategory2.BeginUpdate()
        Dim mName As String = FTreeCategory2.SelectedNode.Name
        MoveNodeRight(FTreeCategory2.SelectedNode)
        Dim Nod() As TreeNode = FTreeCategory2.Nodes.Find(mName, True)
        If Nod(0) IsNot Nothing Then FTreeCategory2.SelectedNode = Nod(0)
        FTreeCategory2.EndUpdate()
    End Sub

    ''' <summary>
    ''' Alt plus an arrow key, with Shift and Ctrl released, moves the selected node. Setting
    ''' e.Handled stops the TreeView from also treating the arrow as normal navigation.
    ''' </summary>
    Private Sub FTreeCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FTreeCategory.KeyDown
        Dim mBool As Boolean
        ' Not binds tighter than And and the comparison binds tighter still, so this reads as Alt
        ' and not Shift and not Ctrl and the key is Up.
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Up
        If mBool Then
            CatTreeMoveUp()
            e.Handled = True
            Exit Sub
        End If
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Down
        If mBool Then
            CatTreeMoveDown()
            e.Handled = True
            Exit Sub
        End If
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Left
        If mBool Then
            CatTreeMoveLeft()
            e.Handled = True
            Exit Sub
        End If
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Right
        If mBool Then
            CatTreeMoveRight()
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Inserts or updates one tree node as a row of CATEGORYMENU (isMenu) or CATEGORY. The parent's
    ''' row ID comes from the parent node's Name, and mPocitions is the running position handed in
    ''' by the caller. The node's own ID is appended to SaveIDs so the later delete keeps this row.
    ''' </summary>
    Private Sub SaveCategoryItem_VYMAZAT(ByRef mNode As TreeNode, ByVal mPocitions As Integer, Optional ByVal isMenu As Boolean = False)
        Dim mID As String
        Dim mName As String
        Dim mRID_Parent As String
        Dim mSaveArr() As String
        Dim mTable As String
        If isMenu Then
            mTable = "CATEGORYMENU"
        Else
            mTable = "CATEGORY"
        End If
        mName = mNode.Text
        ' Top-level entries get their RPARENT_ID from the Name of the tree's root node.
        mRID_Parent = GetCategoryIDFromTree(mNode.Parent.Name, mTable)
        mID = GetCategoryIDFromTree(mNode.Name, mTable)
        SaveIDs &= mID & ", "
        ' The row count decides the branch: "0" means no row with this RID exists yet, so the row
        ' is inserted; otherwise position, parent and text are overwritten.
        If SelectSQL("SELECT count(*) FROM " & mTable & " WHERE RID = " & mID) = "0" Then
            ReDim mSaveArr(10)
            mSaveArr(0) = "INSERT INTO "
            mSaveArr(1) = mTable
            mSaveArr(2) = " (RID, RCATEGORY, RPOSITIONS, RPARENT_ID, RCATEGORYTEXT) VALUES ("
            mSaveArr(3) = mID
            mSaveArr(4) = ", NULL, "
            mSaveArr(5) = CStr(mPocitions)
            mSaveArr(6) = ", "
            mSaveArr(7) = mRID_Parent
            mSaveArr(8) = ", "
            mSaveArr(9) = SaveField(mName, 0)
            mSaveArr(10) = ")"
            ExecuteSQL(String.Concat(mSaveArr), False)
            ' Renaming a "new…" node to its allocated ID matters because children are saved after
            ' their parent. Without it, a child's parent lookup would allocate yet another max+1
            ' ID and point at a row that does not exist.
            If LCase(Microsoft.VisualBasic.Left(mNode.Name, 3)) = "new" Then mNode.Name = mID
        Else
            ReDim mSaveArr(9)
            mSaveArr(0) = "UPDATE "
            mSaveArr(1) = mTable
            mSaveArr(2) = " SET RPOSITIONS = "
            mSaveArr(3) = CStr(mPocitions)
            mSaveArr(4) = ", RPARENT_ID = "
            mSaveArr(5) = mRID_Parent
            mSaveArr(6) = ", RCATEGORYTEXT = "
            mSaveArr(7) = SaveField(mName, 0)
            mSaveArr(8) = " WHERE RID = "
            mSaveArr(9) = mID
            ExecuteSQL(String.Concat(mSaveArr), False)
        End If
    End Sub

    ''' <summary>
    ''' Turns a node Name into a row ID. Names starting with "new" (any case) get the next free ID,
    ''' and any other numeric name is used as is. A name that is still not numeric falls back to
    ''' "999".
    ''' </summary>
    Function GetCategoryIDFromTree(ByVal mName As String, ByVal mTable As String) As String
        Dim mOutput As String = mName
        If LCase(Microsoft.VisualBasic.Left(mOutput, 3)) = "new" Then
            Dim Val As String = ""
            ' Outside EditInidata mode new IDs start above 499, with 499 as the floor, so the
            ' first new row gets 500. In EditInidata mode all rows count and the floor is 1.
            ' Example: existing RIDs 3 and 7 give 500 normally and 8 in EditInidata mode; RIDs 3
            ' and 512 give 513 in both modes.
            If Not App.EditInidata Then
                ' The query is ordered descending, so the single value read back is the current
                ' highest RID.
                Val = SelectSQL("SELECT RID FROM " & mTable & " WHERE RID > 499 ORDER BY RID DESC")
                If Val = "" Then Val = CStr(499)
            Else
                Val = SelectSQL("SELECT RID FROM " & mTable & " ORDER BY RID DESC")
                If Val = "" Then Val = CStr(1)
            End If
            ' The new ID is only reserved by the INSERT that follows in the caller. That is why
            ' each node is inserted before the next "new" node asks for an ID.
            mOutput = CStr(mCInt(Val) + 1)
        End If
        If IsNumeric(mOutput) Then
            Return mOutput
        Else
            Return "999"
        End If
    End Function

    Private Sub FTreeCategory2_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FTreeCategory2.AfterSelect
        ' ReadOnly is set before Text is assigned so FCategory2_Name_TextChanged does not copy the
        ' loaded text back into the node.
        FCategory2_Name.ReadOnly = True
        FCategory2_Name.Text = e.Node.Text
        ShowDetailCategory(e.Node.Name, True)
    End Sub

    Private Sub FTreeCategory2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FTreeCategory2.KeyDown
        Dim mBool As Boolean
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Up
        If mBool Then
            CatTreeMoveUp2()
            e.Handled = True
            Exit Sub
        End If
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Down
        If mBool Then
            CatTreeMoveDown2()
            e.Handled = True
            Exit Sub
        End If
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Left
        If mBool Then
            CatTreeMoveLeft2()
            e.Handled = True
            Exit Sub
        End If
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Right
        If mBool Then
            CatTreeMoveRight2()
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub FCategory2_Name_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FCategory2_Name.TextChanged
        ' Typed text goes into the selected node only while the box is editable. This keeps
        ' programmatic fills from writing back to the node.
        If FCategory2_Name.ReadOnly = False Then
            FTreeCategory2.SelectedNode.Text = FCategory2_Name.Text
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The "new" prefix marks the node for ID allocation by GetCategoryIDFromTree at save time.
        ' The appended timestamp makes the name differ from nodes added at other times, so
        ' Find-based reselection can tell them apart.
        Dim mNode As TreeNode = FTreeCategory2.SelectedNode.Nodes.Add("new" & Now, "")
        FTreeCategory2.SelectedNode = mNode
        FCategory2_Name.Focus()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' GetNodeCount(True) counts all descendants, so only leaf nodes can be removed. The
        ' matching database row disappears at the next save because its ID is not collected into
        ' SaveIDs.
        If FTreeCategory2.SelectedNode.GetNodeCount(True) = 0 Then
            FTreeCategory2.SelectedNode.Remove()
        Else
            MessageBox.Show(Lng("SET00123"), Lng("ERR00011"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        CatTreeMoveUp2()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        CatTreeMoveDown2()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        CatTreeMoveLeft2()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        CatTreeMoveRight2()
    End Sub

    ''' <summary>
    ''' Loads the grid with RORDER renumbering, so later moves start from a gap-free order.
    ''' </summary>
    Private Sub LoadStartItems()
        RefreshGridStartItems(False, True)
    End Sub

    Private Sub EditStartItem()
        ' Column 0 of the current row holds the USERQUERY RID.
        If mIndexCellGrid(FGridStartItem) Then
            Dim F As FStartItem = FStartItem
            ' Setting "-" first makes the following assignment a real text change, so any
            ' TextChanged reaction on FID runs even when the same RID is opened twice.
            F.FID.Text = "-"
            F.FID.Text = CType(FGridStartItem.Item(0, mGridRowIndex).Value, String)
            F.ShowDialog()
            F = Nothing
            ' Refreshes after the dialog closes, keeping the cursor on the same row index.
            RefreshGridStartItems(True)
        End If
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        EditStartItem()
    End Sub

    ''' <summary>
    ''' Rebuilds FGridStartItem from USERQUERY. mData is indexed as (column, row), so UBound(mData,
    ''' 2) is the last row index.
    ''' </summary>
    Sub RefreshGridStartItems(Optional ByVal mRememberPostition As Boolean = False, Optional ByVal mOptimalizeOrder As Boolean = False)
        Dim mPosition As Integer = 0
        ' The row index is read before Rows.Clear, which discards the current row.
        If mRememberPostition Then mPosition = FGridStartItem.CurrentRow.Index
        Dim mData(,) As String
        ' Renumbers RORDER to 1..n in the existing order, which closes gaps left by deletes.
        ' Example: RORDER values 2, 5, 9 become 1, 2, 3. StartItemsMove relies on neighbours
        ' differing by exactly 1.
        If mOptimalizeOrder Then
            mData = SelectSQLArrayExpanded("SELECT RID FROM USERQUERY ORDER BY RORDER")
            For i As Integer = 0 To UBound(mData, 2) Step 1
                ExecuteSQL("UPDATE USERQUERY SET RORDER = " & i + 1 & " WHERE RID = " & mData(0, i), False)
            Next
        End If
        mData = SelectSQLArrayExpanded("SELECT RID, RNAME, RPICTURE, RHIDDEN FROM USERQUERY ORDER BY RORDER")
        FGridStartItem.Rows.Clear()
        For i As Integer = 0 To UBound(mData, 2) Step 1
            FGridStartItem.Rows.Add()
            FGridStartItem.Item(0, i).Value = mData(0, i)
            FGridStartItem.Item(1, i).Value = mData(1, i)
            FGridStartItem.Item(2, i).Value = mData(2, i)
            ' The RHIDDEN value is converted with mCBool before being stored in column 3.
            FGridStartItem.Item(3, i).Value = mCBool(mData(3, i))
        Next
        If mRememberPostition Then
            ' If the remembered index is now past the end (for example after deleting the last
            ' row), the cursor goes back to row 0.
            If mPosition > FGridStartItem.Rows.Count - 1 Then mPosition = 0
            If FGridStartItem.Rows.Count > 0 Then FGridStartItem.CurrentCell = FGridStartItem.Item(1, mPosition)
        End If
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        UpStartItems()
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        DownStartItems()
    End Sub

    Private Sub UpStartItems()
        StartItemsMove(-1)
    End Sub

    Private Sub DownStartItems()
        StartItemsMove(1)
    End Sub

    ''' <summary>
    ''' Swaps the current item with its neighbour in RORDER; mStep is -1 for up and +1 for down. The
    ''' bounds check on grid rows keeps the first item from moving up and the last from moving down.
    ''' </summary>
    Private Sub StartItemsMove(ByVal mStep As Integer)
        If mIndexCellGrid(FGridStartItem) Then
            If mGridRowIndex + mStep > -1 And mGridRowIndex + mStep < FGridStartItem.Rows.Count Then
                Dim mOrder As Integer = mCIntPlus(SelectSQL("SELECT RORDER FROM USERQUERY WHERE RID = " & FGridStartItem.Item(0, mGridRowIndex).Value))
                ' mOrder becomes the target slot. Example: moving up from RORDER 3 gives mOrder 2,
                ' the row at 2 is set to 3, and then this RID is set to 2.
                mOrder += mStep
                If mStep = -1 Then
                    ' The neighbour is moved into the vacated slot first. If this row were updated
                    ' first, WHERE RORDER = mOrder would match both rows.
                    ExecuteSQL("UPDATE USERQUERY SET RORDER = " & mOrder + 1 & " WHERE RORDER = " & mOrder, False)
                Else
                    ExecuteSQL("UPDATE USERQUERY SET RORDER = " & mOrder - 1 & " WHERE RORDER = " & mOrder, False)
                End If
                ExecuteSQL("UPDATE USERQUERY SET RORDER = " & mOrder & " WHERE RID = " & FGridStartItem.Item(0, mGridRowIndex).Value, False)
                ' The target row becomes the current row before the refresh, so the remembered
                ' position follows the moved item.
                FGridStartItem.CurrentCell = FGridStartItem.Item(1, mGridRowIndex + mStep)
                RefreshGridStartItems(True)
            End If
        End If
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        ' After confirmation the row is deleted, and the refresh renumbers RORDER so the gap
        ' closes and moves stay valid.
        If mIndexCellGrid(FGridStartItem) Then
            If MessageBox.Show(Lng("EUF00005"), Lng("GLO00007"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ExecuteSQL("DELETE FROM USERQUERY WHERE RID = " & FGridStartItem.Item(0, mGridRowIndex).Value, False)
                RefreshGridStartItems(True, True)
            End If
        End If
    End Sub

    Private Sub FGridStartItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridStartItem.CellDoubleClick
        EditStartItem()
    End Sub

    ''' <summary>
    ''' Alt+Up/Down with no Shift or Ctrl reorders items. Setting e.Handled suppresses the grid's
    ''' normal row navigation.
    ''' </summary>
    Private Sub FGridStartItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FGridStartItem.KeyDown
        Dim mBool As Boolean
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Up
        If mBool Then
            UpStartItems()
            e.Handled = True
            Exit Sub
        End If
        mBool = e.Alt And Not e.Shift And Not e.Control And e.KeyCode = Keys.Down
        If mBool Then
            DownStartItems()
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub FGridStartItem_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridStartItem.CellContentClick

    End Sub

    ''' <summary>
    ''' Applies a new data folder. An empty or missing path only shows a message. The same path as
    ''' the current one, compared case-insensitively, is just written to the registry. Any other
    ''' path either copies the current data there or switches to data already present, and then the
    ''' application restarts.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            If FDataPath.Text = "" Then
                MsgBox(Lng("SET00134") & "!", MsgBoxStyle.Critical, Lng("SET00131"))
            ElseIf Not Directory.Exists(FDataPath.Text) Then
                MsgBox(Lng("SET00135") & "!", MsgBoxStyle.Critical, Lng("SET00131"))
            Else
                If LCase(App.PathApplicationData) = LCase(FDataPath.Text) Then
                    SetRegistryValue("DataPath", FDataPath.Text)
                Else
                    ' Closing connection because files: /data/....fdb, /data/db.versioninfo.xml is using by running application
                    CloseSQLConnection()
                    ' In copy mode the target must not already contain the database file under its
                    ' Data subfolder, which keeps existing data from being overwritten.
                    If FDataNoCopy.Checked = False Then
                        ' KOPIROVANIE DAT
                        If File.Exists(FDataPath.Text & "\Data\" & mFileSuck(App.DBPath)) Then
                            MsgBox(Lng("SET00143") & ".", MsgBoxStyle.Critical, Lng("SET00131"))
                            Exit Sub
                        Else
                            FInfo.FProgress.Value = 0
                            FInfo.Show()
                            FInfo.FProgress.Maximum = 1
                            InfoRepainted(0)
                            ' A failed copy hides the progress window and throws. The outer catch
                            ' reports it, and the path and registry stay unchanged.
                            If Not mCopyAllFiles(App.PathApplicationData, FDataPath.Text) Then FInfo.Hide() : Throw New IOException(Lng("SET00139"))
                            InfoRepainted(1)
                            FInfo.Hide()
                            SetRegistryValue("DataPath", FDataPath.Text)
                            App.PathApplicationData = FDataPath.Text
                            MsgBox(Lng("SET00103") & ".", MsgBoxStyle.Information, Lng("SET00131"))
                            mRestartApplication()
                        End If
                    Else
                        ' In no-copy mode the target must already hold the database file. The user
                        ' then confirms, and only a Yes result continues.
                        If Not File.Exists(FDataPath.Text & "\Data\" & mFileSuck(App.DBPath)) Then
                            MsgBox(Lng("SET00140") & "!" & vbNewLine & vbNewLine & Lng("SET00141") & ".", MsgBoxStyle.Critical, Lng("SET00131"))
                            Exit Sub
                        ElseIf MsgBox(Lng("SET00142") & "!", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Lng("GLO00007")) <> MsgBoxResult.Yes Then
                            Exit Sub
                        End If
                        App.PathApplicationData = FDataPath.Text
                        ' When the chosen folder equals the default location that
                        ' FButtonDefaultPath fills in, an empty registry value is stored instead
                        ' of the full path.
                        If FDataPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\elbeVio" Then
                            SetRegistryValue("DataPath", "")
                        Else
                            SetRegistryValue("DataPath", FDataPath.Text)
                        End If
                        MsgBox(Lng("SET00103") & ".", MsgBoxStyle.Information, Lng("SET00131"))
                        mRestartApplication()
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(Lng("SET00139") & "!", MsgBoxStyle.Critical, Lng("ERR00011"))
        End Try
    End Sub

    ''' <summary>
    ''' After browsing, the no-copy box is ticked when the chosen folder already contains the
    ''' database file and cleared otherwise. This steers Button7_Click toward using existing data
    ''' rather than copying over it.
    ''' </summary>
    Private Sub FButtonOpenDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FButtonOpenDialog.Click
        FolderBrowserDialog.SelectedPath = FDataPath.Text
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim mPath As String = FolderBrowserDialog.SelectedPath
            FDataPath.Text = mPath
            If File.Exists(FDataPath.Text & "\Data\" & mFileSuck(App.DBPath)) Then
                FDataNoCopy.Checked = True
            Else
                FDataNoCopy.Checked = False
            End If
        End If
    End Sub

    Private Sub FButtonDefaultPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FButtonDefaultPath.Click
        FDataPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\elbeVio"
    End Sub

    Private Sub FTTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTTemplate.SelectedIndexChanged
        ' The preview is looked up under Templates\<language>\<template>\Preview.jpg in the data
        ' folder. Backslashes are swapped for the platform separator before loading, and a missing
        ' file clears the picture.
        If File.Exists(App.PathApplicationData & "\Templates\" & App.Language & "\" & FTTemplate.Text & "\Preview.jpg") Then
            FPTemplate.Image = Image.FromFile(Replace(App.PathApplicationData & "\Templates\" & App.Language & "\" & FTTemplate.Text & "\Preview.jpg", "\", IO.Path.DirectorySeparatorChar))
        Else
            FPTemplate.Image = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Saves FTreeCategory into CATEGORY by walking the single root node's subtree depth-first,
    ''' parents before children, down to six levels. One counter numbers every visited node in that
    ''' order. Example: root children A (child A1) and B get positions A=1, A1=2, B=3. Nodes deeper
    ''' than six levels are not visited, so their IDs are missing from SaveIDs and the delete
    ''' removes their rows.
    ''' </summary>
    Sub SaveSettingCategory()
        Dim mC1 As Integer = 0
        Dim mC2 As Integer = 0
        Dim mC3 As Integer = 0
        Dim mC4 As Integer = 0
        Dim mC5 As Integer = 0
        Dim mC6 As Integer = 0
        SaveIDs = ""
        Dim mIDItem As TreeNode = FTreeCategory.Nodes(0)
        For z_1 As Integer = 0 To mIDItem.Nodes.Count - 1
            mC1 += 1
            Dim mIDItem_1 As TreeNode = mIDItem.Nodes(z_1)
            SaveCategoryItem(mIDItem_1, mC1, False)
            For z_2 As Integer = 0 To mIDItem_1.Nodes.Count - 1
                mC1 += 1
                Dim mIDItem_2 As TreeNode = mIDItem_1.Nodes(z_2)
                SaveCategoryItem(mIDItem_2, mC1, False)
                For z_3 As Integer = 0 To mIDItem_2.Nodes.Count - 1
                    mC1 += 1
                    Dim mIDItem_3 As TreeNode = mIDItem_2.Nodes(z_3)
                    SaveCategoryItem(mIDItem_3, mC1, False)
                    For z_4 As Integer = 0 To mIDItem_3.Nodes.Count - 1
                        mC1 += 1
                        Dim mIDItem_4 As TreeNode = mIDItem_3.Nodes(z_4)
                        SaveCategoryItem(mIDItem_4, mC1, False)
                        For z_5 As Integer = 0 To mIDItem_4.Nodes.Count - 1
                            mC1 += 1
                            Dim mIDItem_5 As TreeNode = mIDItem_4.Nodes(z_5)
                            SaveCategoryItem(mIDItem_5, mC1, False)
                            For z_6 As Integer = 0 To mIDItem_5.Nodes.Count - 1
                                mC1 += 1
                                Dim mIDItem_6 As TreeNode = mIDItem_5.Nodes(z_6)
                                SaveCategoryItem(mIDItem_6, mC1, False)
                            Next
                        Next
                    Next
                Next
            Next
        Next
        SaveIDs = RemoveLastSeparator(SaveIDs, ", ")
        ' Rows whose RID was not saved in this pass are deleted, which is how removed tree nodes
        ' leave the table.
        ExecuteSQL("DELETE FROM CATEGORY WHERE RID NOT IN (" & SaveIDs & ")", False)
        ' Reloads FMain.FStrom and the category form's tree so they show the saved structure.
        LoadingTreeCategory(FMain.FStrom, False)
        FCategory.FTreeCategory.Nodes.Clear()
        LoadingTreeCategory(FCategory.FTreeCategory, False)
    End Sub

    ''' <summary>
    ''' Same six-level walk and position numbering as SaveSettingCategory, writing FTreeCategory2
    ''' into CATEGORYMENU and pruning that table with the collected IDs.
    ''' </summary>
    Sub SaveSettingCategoryMenu()
        Dim mC1 As Integer = 0
        Dim mC2 As Integer = 0
        Dim mC3 As Integer = 0
        Dim mC4 As Integer = 0
        Dim mC5 As Integer = 0
        Dim mC6 As Integer = 0
        SaveIDs = ""
        Dim mIDItem As TreeNode = FTreeCategory2.Nodes(0)
        For z_1 As Integer = 0 To mIDItem.Nodes.Count - 1
            mC1 += 1
            Dim mIDItem_1 As TreeNode = mIDItem.Nodes(z_1)
            SaveCategoryItem(mIDItem_1, mC1, True)
            For z_2 As Integer = 0 To mIDItem_1.Nodes.Count - 1
                mC1 += 1
                Dim mIDItem_2 As TreeNode = mIDItem_1.Nodes(z_2)
                SaveCategoryItem(mIDItem_2, mC1, True)
                For z_3 As Integer = 0 To mIDItem_2.Nodes.Count - 1
                    mC1 += 1
                    Dim mIDItem_3 As TreeNode = mIDItem_2.Nodes(z_3)
                    SaveCategoryItem(mIDItem_3, mC1, True)
                    For z_4 As Integer = 0 To mIDItem_3.Nodes.Count - 1
                        mC1 += 1
                        Dim mIDItem_4 As TreeNode = mIDItem_3.Nodes(z_4)
                        SaveCategoryItem(mIDItem_4, mC1, True)
                        For z_5 As Integer = 0 To mIDItem_4.Nodes.Count - 1
                            mC1 += 1
                            Dim mIDItem_5 As TreeNode = mIDItem_4.Nodes(z_5)
                            SaveCategoryItem(mIDItem_5, mC1, True)
                            For z_6 As Integer = 0 To mIDItem_5.Nodes.Count - 1
                                mC1 += 1
                                Dim mIDItem_6 As TreeNode = mIDItem_5.Nodes(z_6)
                                SaveCategoryItem(mIDItem_6, mC1, True)
                            Next
                        Next
                    Next
                Next
            Next
        Next
        SaveIDs = RemoveLastSeparator(SaveIDs, ", ")
        ExecuteSQL("DELETE FROM CATEGORYMENU WHERE RID NOT IN (" & SaveIDs & ")", False)
        ' Reloads FMain.FStrom2 from the menu table and refills the category form's tree.
        LoadingTreeCategory(FMain.FStrom2, True)
        FCategory.FTreeCategory.Nodes.Clear()
        LoadTreeCategory(FCategory.FTreeCategory, False)
    End Sub

End Class
