''' <summary>
''' Lets the user check categories in a tree and hands back the checked ones as a comma-separated
''' string in FTextValues. When FLoadTree is checked, activation re-checks the nodes listed in
''' FTextValues. OK writes the selection back, while Cancel empties the text. The mReady flag stays
''' false while checks are restored, so AfterCheck does not cascade those checks to child nodes.
''' FIsMenu controls both how the tree is loaded and how far it is expanded.
''' </summary>
Public Class FCategory

    Private mReady As Boolean = False

    Private Sub FCategory_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated

        ' Keeps the AfterCheck handler from spreading checks to children during the restore below.
        mReady = False

        If FLoadTree.Checked = True Then
            ' FLoadTree works as a one-shot request: clearing it means a later activation keeps
            ' the user's checks.
            FLoadTree.Checked = False
            FTreeCategory.SelectedNode = FTreeCategory.Nodes.Item(0)
            FTreeCategory.BeginUpdate()
            ' Clears every check first, so only the values in FTextValues end up checked.
            GlobalProcedurs.TreeView_AllCheckUncheck(FTreeCategory.Nodes, False)
            GlobalProcedurs.TreeView_Check(FTreeCategory.Nodes, Split(FTextValues.Text, ","), FTreeCategory)
            FTreeCategory.EndUpdate()
        End If

        If FIsMenu.Checked = True Then
            FTreeCategory.ExpandAll()
        Else
            FTreeCategory.Nodes.Item(0).Expand()
        End If

        mReady = True

    End Sub


    Private Sub FCategory_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The tree is loaded here only when the caption is "_Kategorie".
        If Me.Text = "_Kategorie" Then

            Functions.LokalForm(Me)
            LoadCategoryTree()

        End If

        ' As FMain's quick search: Mono lays the empty search box out 0 px wide (AutoSize has already
        ' taken its size here), so its designed width is its minimum.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then ToolStripTextBox1.TextBox.MinimumSize = New Size(300, 0)

        GlobalProcedurs.SendGAnalytics("FCategory", "Load", "", "", "")

    End Sub


    Private Sub LoadCategoryTree()

        With FTreeCategory

            .Nodes.Clear()
            .BeginUpdate()

            ' Clearing the nodes drops all checks, so a reload through FIsMenu starts with nothing
            ' checked.
            GlobalProcedurs.LoadTreeCategory(FTreeCategory, FIsMenu.Checked)

            .EndUpdate()

        End With

    End Sub


    Private Sub FIsMenu_CheckedChanged(sender As Object, e As System.EventArgs) Handles FIsMenu.CheckedChanged

        LoadCategoryTree()

    End Sub


    Private Sub FBStorno_Click(sender As System.Object, e As System.EventArgs) Handles FBStorno.Click

        ' Ending the dialog through DialogResult hides it without disposing it, so the caller can
        ' read FTextValues after it closes.
        FTextValues.Text = ""

        Me.DialogResult = DialogResult.Cancel

    End Sub


    Private Sub FBOK_Click(sender As System.Object, e As System.EventArgs) Handles FBOK.Click

        Dim A(8) As String

        ' Only A(0) is read afterwards, and it ends with a trailing comma that the next line
        ' removes.
        GlobalProcedurs.TreeView_SaveSelect(FTreeCategory.Nodes, A, ",")
        A(0) = xFunction.RemoveLastSeparator(A(0), ",")

        FTextValues.Text = A(0)

        If FTextValues.Text = "" Then
            ' With this marker, an OK with nothing checked never leaves the text empty, which is
            ' the state Cancel leaves.
            FTextValues.Text = "DELALL"
        End If

        Me.DialogResult = DialogResult.OK

    End Sub


    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click

        GlobalProcedurs.TreeView_AllCheckUncheck(FTreeCategory.Nodes, False)

    End Sub


    Private Sub ToolStripTextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox1.TextChanged

        ' Highlights from the previous search are cleared first, so a blank box simply removes
        ' them.
        GlobalProcedurs.TreeView_NoColor(FTreeCategory.Nodes)

        If Trim(ToolStripTextBox1.Text) <> "" Then

            FTreeCategory.CollapseAll()
            GlobalProcedurs.TreeView_Search(FTreeCategory.Nodes, LCase(ToolStripTextBox1.Text), FTreeCategory, False)

        End If

    End Sub


    Private Sub FTreeCategory_AfterCheck(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles FTreeCategory.AfterCheck

        If e.Node.Checked = True Then
            If e.Node.Name = "0" Or e.Node.Name = "135" Or e.Node.Name = "106" Or e.Node.Name = "116" Or e.Node.Name = "128" Then
                ' Unchecking fires this handler again with Checked false, and that pass can
                ' uncheck the node's children.
                e.Node.Checked = False
                Exit Sub
            End If
        End If

        If mReady = True Then
            If FChildCheck.Checked = True Then
                'vsechny deti
                If e.Node.Nodes.Count > 0 Then
                    For I As Integer = 0 To e.Node.Nodes.Count - 1
                        e.Node.Nodes(I).Checked = e.Node.Checked
                    Next
                End If
            End If
        End If

    End Sub

End Class
