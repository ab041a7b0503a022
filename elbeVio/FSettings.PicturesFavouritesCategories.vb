' Adds the settings-form handlers for picture maintenance, web favourites, the startup shortcut
' and the category trees. The picture-check handler first clears picture references in the Recipe
' and Ingredients tables whose files are missing. It then scans the Main, Author and Ingredient
' folders and either attaches each unreferenced image to the row whose rID matches its file name
' or deletes it. The favourites list box and its editor text box stay in step through their change
' events, and SaveWWWFavorites rebuilds the Www table from the list. Category trees use
' ShowDetailCategory to decide whether a selected node is editable.
Partial Public Class FSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents FStrom As System.Windows.Forms.TreeView
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents FCategory_IsSystem As System.Windows.Forms.CheckBox
    Friend WithEvents FCategory_Name As System.Windows.Forms.TextBox
    Friend WithEvents FTreeCategory As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FTreeCategory2 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FCategory2_IsSystem As System.Windows.Forms.CheckBox
    Friend WithEvents FCategory2_Name As System.Windows.Forms.TextBox

    Private Sub LinkLabel7_LinkClicked(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        '08.06.2006
        'Prelozene
        '12.9.2010 prerobene. Pribudla kontrola odkazov v rID,. Pouziva sa prekladac Stringov
        'Odstranene subory, na ktore neexistuju odkazy
        Dim DPicture(,) As String, rPicture As String
        Dim picExists As Boolean = False, isRecord As Boolean = False
        Dim i As Integer
        Dim Answer As Boolean
        Dim dir() As String
        Dim mFile As String = ""
        Dim FInfo As FInfo

        Answer = (MsgBox((Functions.Lng("SET00074") & ".") & Microsoft.VisualBasic.vbNewLine & _
                  (Functions.Lng("SET00073") & "?"), vbQuestion + vbYesNo, Functions.Lng("GLO00007")) = vbYes)
        If Answer Then
            'SKONTROLUJEME ODKAZY

            'SKONTROLUJEME HLAVNE OBRAZKY RECEPTOV
            DPicture = Firebird.SelectSQLArrayExpanded("SELECT rID, rPicture FROM Recipe WHERE not rPicture IS NULL")
            FInfo = My.Forms.FInfo
            FInfo.FProgress.Value = 0
            FInfo.Show()
            FInfo.FProgress.Maximum = UBound(DPicture, 2)
            FInfo.FInfoText.Text = Functions.Lng("SET00066") & " - " & LCase(Functions.Lng("SET00067")) & "..."
            My.Forms.FInfo.Refresh()
            For i = 0 To UBound(DPicture, 2)
                ' Rows with an empty rID are skipped, but the progress call below still runs for
                ' them.
                If Not DPicture(0, i) = "" Then
                    ' The stored column value is appended to PicturesPath\Main\, so it holds a
                    ' file name relative to that folder; if no such file exists, the reference is
                    ' set to NULL rather than the row being removed.
                    If Not IO.File.Exists(App.PicturesPath & "\Main\" & DPicture(1, i)) Then
                        ExecuteSQL("UPDATE Recipe SET rPicture = NULL WHERE rID = " & SaveField(DPicture(0, i), 0), False)
                        isRecord = True
                    End If
                End If
                ' isRecord is shared by all six passes and ends up True if any reference was
                ' cleared, any file was attached or any file was deleted; it selects which closing
                ' message is shown.
                InfoRepainted(i)
            Next
            FInfo.FProgress.Value = 0

            'SKONTROLUJEME AUTORSKE OBRAZKY RECEPTOV
            FInfo.FProgress.Maximum = UBound(DPicture, 2)
            FInfo.FInfoText.Text = Functions.Lng("SET00066") & " - " & LCase(Functions.Lng("SET00068")) & "..."
            My.Forms.FInfo.Refresh()
            ' Same check as the main pictures, for the rPictureAuthor column and the Author
            ' folder.
            DPicture = Firebird.SelectSQLArrayExpanded("SELECT rID, rPictureAuthor FROM Recipe WHERE not rPictureAuthor IS NULL")
            For i = 0 To UBound(DPicture, 2)
                If Not DPicture(0, i) = "" Then
                    If Not IO.File.Exists(App.PicturesPath & "\Author\" & DPicture(1, i)) Then
                        ExecuteSQL("UPDATE Recipe SET rPictureAuthor = NULL WHERE rID = " & SaveField(DPicture(0, i), 0), False)
                        isRecord = True
                    End If
                End If
                InfoRepainted(i)
            Next
            FInfo.FProgress.Value = 0

            'SKONTROLUJEME OBRAZKY INGREDIENCII
            FInfo.FProgress.Maximum = UBound(DPicture, 2)
            FInfo.FInfoText.Text = Functions.Lng("SET00066") & " - " & LCase(Functions.Lng("SET00069")) & "..."
            My.Forms.FInfo.Refresh()
            ' Same check again, for the Ingredients table and the Ingredient folder.
            DPicture = Firebird.SelectSQLArrayExpanded("SELECT rID, rPicture FROM Ingredients WHERE not rPicture IS NULL")
            For i = 0 To UBound(DPicture, 2)
                If Not DPicture(0, i) = "" Then
                    If Not IO.File.Exists(App.PicturesPath & "\Ingredient\" & DPicture(1, i)) Then
                        ExecuteSQL("UPDATE Ingredients SET rPicture = NULL WHERE rID = " & SaveField(DPicture(0, i), 0), False)
                        isRecord = True
                    End If
                End If
                InfoRepainted(i)
            Next
            FInfo.FProgress.Value = 0

            'SKONTROLUJEME ODKAZY

            'SKONTROLUJEME HLAVNE OBRAZKY RECEPTOV
            dir = IO.Directory.GetFiles(App.PicturesPath & "\Main\")
            ' UBound of an empty file list is -1, so an empty folder skips the scan.
            If UBound(dir) > -1 Then
                FInfo.FProgress.Maximum = UBound(dir)
                FInfo.FInfoText.Text = Functions.Lng("SET00070") & " - " & LCase(Functions.Lng("SET00067")) & "..."
                My.Forms.FInfo.Refresh()
                For i = 0 To UBound(dir)
                    ' The check is case-insensitive and only looks at the last four characters, so
                    ' only .gif, .jpg, .tif and .bmp files are handled; for example, .jpeg or .png
                    ' files are never attached or deleted.
                    If LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".gif" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".jpg" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".tif" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".bmp" Then
                        mFile = mFileSuck(dir(i))
                        ' The value mFileSuck returns for the path is what gets compared with the
                        ' stored column; a file referenced by any row is left alone.
                        If SelectSQL("SELECT rID FROM Recipe WHERE rPicture = " & SaveField(mFile, 0)) = "" Then
                            ' This keeps the text up to and including the first dot: "123.jpg"
                            ' becomes "123." and "12.5.jpg" becomes "12."; a name with no dot
                            ' gives InStr 0, and therefore an empty string.
                            mFile = Microsoft.VisualBasic.Left(mFile, InStr(mFile, "."))
                            mFile = RemoveLastSeparator(mFile, ".")
                            If Not mFile = "" Then
                                ' Checks whether a row with that rID exists; the result is the rID
                                ' itself, or an empty string when there is no such row.
                                rPicture = SelectSQL("SELECT rId FROM Recipe WHERE rID = " & SaveField(mFile, 0))
                                If Not rPicture = "" Then
                                    ' Overwrites whatever picture the matched row currently
                                    ' references with this file's name.
                                    ExecuteSQL("UPDATE Recipe SET rPicture = " & _
                                    SaveField(mFileSuck(dir(i)), 0) & " WHERE rID = " & SaveField(rPicture, 0), False)
                                Else
                                    ' The name looks like an id, but no row has that id, so the
                                    ' file is removed from disk.
                                    IO.File.Delete(dir(i))
                                End If
                            Else
                                ' Reached when the name has no dot or nothing before the first
                                ' dot.
                                IO.File.Delete(dir(i))
                            End If
                            isRecord = True
                        End If
                    End If
                    InfoRepainted(i)
                Next
            End If
            FInfo.FProgress.Value = 0
            'SKONTROLUJEME AUTORSKE OBRAZKY RECEPTOV
            dir = IO.Directory.GetFiles(App.PicturesPath & "\Author\")
            If UBound(dir) > -1 Then
                FInfo.FProgress.Maximum = UBound(dir)
                FInfo.FInfoText.Text = Functions.Lng("SET00070") & " - " & LCase(Functions.Lng("SET00068")) & "..."
                My.Forms.FInfo.Refresh()
                For i = 0 To UBound(dir)
                    If LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".gif" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".jpg" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".tif" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".bmp" Then
                        mFile = mFileSuck(dir(i))
                        ' Same orphan handling as the Main folder, matched against rPictureAuthor.
                        If SelectSQL("SELECT rID FROM Recipe WHERE rPictureAuthor = " & SaveField(mFile, 0)) = "" Then
                            mFile = Microsoft.VisualBasic.Left(mFile, InStr(mFile, "."))
                            mFile = RemoveLastSeparator(mFile, ".")
                            If Not mFile = "" Then
                                rPicture = SelectSQL("SELECT rId FROM Recipe WHERE rID = " & SaveField(mFile, 0))
                                If Not rPicture = "" Then
                                    ExecuteSQL("UPDATE Recipe SET rPictureAuthor = " & _
                                    SaveField(mFileSuck(dir(i)), 0) & " WHERE rID = " & SaveField(rPicture, 0), False)
                                Else
                                    IO.File.Delete(dir(i))
                                End If
                            Else
                                IO.File.Delete(dir(i))
                            End If
                            isRecord = True
                        End If
                    End If
                    InfoRepainted(i)
                Next
            End If
            FInfo.FProgress.Value = 0
            'SKONTROLUJEME OBRAZKY INGREDIENCII
            dir = IO.Directory.GetFiles(App.PicturesPath & "\Ingredient\")
            If UBound(dir) > -1 Then
                FInfo.FProgress.Maximum = UBound(dir)
                FInfo.FInfoText.Text = Functions.Lng("SET00070") & " - " & LCase(Functions.Lng("SET00069")) & "..."
                My.Forms.FInfo.Refresh()
                For i = 0 To UBound(dir)
                    If LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".gif" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".jpg" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".tif" Or _
                        LCase(Microsoft.VisualBasic.Right(dir(i), 4)) = ".bmp" Then
                        mFile = mFileSuck(dir(i))

                        ' Same orphan handling, matched against Ingredients.rPicture; the id
                        ' lookup below also uses the Ingredients table.
                        If SelectSQL("SELECT rID FROM Ingredients WHERE rPicture = " & SaveField(mFile, 0)) = "" Then
                            mFile = Microsoft.VisualBasic.Left(mFile, InStr(mFile, "."))
                            mFile = RemoveLastSeparator(mFile, ".")
                            If Not mFile = "" Then
                                rPicture = SelectSQL("SELECT rId FROM Ingredients WHERE rID = " & SaveField(mFile, 0))
                                If Not rPicture = "" Then
                                    ExecuteSQL("UPDATE Ingredients SET rPicture = " & _
                                    SaveField(mFileSuck(dir(i)), 0) & " WHERE rID = " & SaveField(rPicture, 0), False)
                                Else
                                    IO.File.Delete(dir(i))
                                End If
                            Else
                                IO.File.Delete(dir(i))
                            End If
                            isRecord = True
                        End If
                    End If
                    InfoRepainted(i)
                Next
            End If
            FInfo.Hide()
            FInfo = Nothing

            If isRecord Then
                MsgBox(Functions.Lng("SET00071") & ".", MsgBoxStyle.Information, Functions.Lng("ERR00015"))
            Else
                MsgBox(Functions.Lng("SET00072") & ".", MsgBoxStyle.Information, Functions.Lng("ERR00015"))
            End If
        End If
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        '08.06.2006
        'Prelozene
        'Sluzi na zmenu velkosti fotiek (na max 350pix)
        '12.9.2010 prerobene. Pribudla kontrola a prelozeny string
        Dim ii As Integer, i As Long
        Dim temp As String
        Dim files() As String
        Dim sDire() As String
        Dim dir() As String

        'Nastavnie poveru - c:\ alebo ...Data ...
        dir = Split("Main", ",")
        ReDim Preserve sDire(0)

        Dim FInfo As FInfo = My.Forms.FInfo
        FInfo.FProgress.Value = 0
        FInfo.Show()
        FInfo.FInfoText.Text = Functions.Lng("SET00070") & " ..."
        My.Forms.FInfo.Refresh()
        For ii = 0 To UBound(dir)
            ' Each folder is processed through copies in Temp\~2, so that folder is emptied first.
            ClearDirectory(App.PathApplicationData & "\Temp\~2")
            files = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~2")
            ' Work proceeds only when the cleared temp folder holds at most one file; otherwise
            ' this picture folder is skipped without a message.
            If UBound(files) = 0 Or UBound(files) = -1 Then
                files = IO.Directory.GetFiles(App.PicturesPath & "\" & dir(ii))
                FInfo.FProgress.Maximum = UBound(files) + 1
                For i = 0 To UBound(files)
                    InfoRepainted(i)
                    temp = App.PathApplicationData & "\Temp\~2\" & mFileSuck(files(i))
                    ' The copy is what gets opened below. Image.FromFile keeps its source file
                    ' locked, so opening the copy leaves the original free to be deleted and
                    ' rewritten.
                    IO.File.Copy(files(i), temp)
                Next
                files = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~2")
                FInfo.FProgress.Maximum = UBound(files) + 1
                For i = 0 To UBound(files)
                    InfoRepainted(i)
                    ' Only .jpg and .gif files are measured and resized; other files are only
                    ' copied.
                    If LCase(Microsoft.VisualBasic.Right(files(i), 4)) = ".jpg" Or _
                    LCase(Microsoft.VisualBasic.Right(files(i), 4)) = ".gif" Then
                        FMain.FmPicture.Image = System.Drawing.Image.FromFile(Replace(files(i), "\", IO.Path.DirectorySeparatorChar))
                        ' AutoSize makes the PictureBox take the image's pixel size, so its Height
                        ' and Width below are the image dimensions.
                        FMain.FmPicture.SizeMode = PictureBoxSizeMode.AutoSize
                        Dim LH As Long, LV As Long
                        LH = FMain.FmPicture.Height : LV = FMain.FmPicture.Width
                        ' An image of 800×600 exceeds 350 and is rewritten; one of 350×300 does
                        ' not and is left as is.
                        If (LV > 350 Or LH > 350) Then
                            temp = App.PicturesPath & "\" & dir(ii) & "\" & mFileSuck(files(i))
                            IO.File.Delete(temp)
                            ' The original is deleted, then SaveImage writes a new file of the
                            ' same name from the temp copy, with 350 as the limit.
                            SaveImage(files(i), temp, 350)
                        End If
                    End If
                Next
            End If
        Next
        FInfo.Hide()
        FInfo = Nothing
        MsgBox(Functions.Lng("SET00072") & ".", MsgBoxStyle.Information, Functions.Lng("SET00089"))
    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub TextBox_ID_Click(sender As Object, e As System.EventArgs) Handles TextBox_ID.Click
        TextBox_ID.SelectionStart = 0
        TextBox_ID.SelectionLength = Len(TextBox_ID.Text)
    End Sub

    ''' <summary>
    ''' Any edit is undone when the box loses validation, so the field always shows
    ''' App.Ekucharka_ID; the Click and GotFocus handlers select the whole value.
    ''' </summary>
    Private Sub TextBox_ID_Validated(sender As Object, e As System.EventArgs) Handles TextBox_ID.Validated
        If Not TextBox_ID.Text = App.Ekucharka_ID Then
            TextBox_ID.Text = App.Ekucharka_ID
        End If
    End Sub

    Private Sub TextBox_ID_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox_ID.GotFocus
        TextBox_ID.SelectionStart = 0
        TextBox_ID.SelectionLength = Len(TextBox_ID.Text)
    End Sub

    Private Sub Check_AutoUpdate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_AutoUpdate.CheckedChanged
        Dim objShell As Object
        Dim objLink As Object
        Dim lnkPath As String

        Try
            ' Unchecking removes the elbeVio.lnk shortcut from App.PathStartup; checking creates
            ' it only when it is missing.
            If Not Check_AutoUpdate.Checked Then
                If IO.File.Exists(App.PathStartup & "\elbeVio.lnk") Then
                    IO.File.Delete(App.PathStartup & "\elbeVio.lnk")
                End If
            Else
                If Not IO.File.Exists(App.PathStartup & "\elbeVio.lnk") Then
                    lnkPath = App.Path & "\elbeVio.exe"
                    ' The shortcut is built through the WScript.Shell COM object, using late
                    ' binding on Object variables.
                    objShell = CreateObject("WScript.Shell")
                    objLink = objShell.CreateShortcut(App.PathStartup & "\elbeVio.lnk")
                    objLink.TargetPath = lnkPath
                    objLink.Arguments = "/u"
                    objLink.WorkingDirectory = App.Path
                    ' In WScript shortcuts, style 7 starts the window minimized; ",0" in
                    ' IconLocation picks the first icon in the exe.
                    objLink.WindowStyle = 7
                    objLink.IconLocation = App.Path & "\elbeVio.exe,0"

                    objLink.Save()
                End If
            End If
        Catch ex As Exception
            MsgBox(Functions.Lng("ERR00034") & "." & Functions.Lng("ERR00035") & ":" & vbCrLf & vbCrLf & _
                   App.PathStartup, MsgBoxStyle.Critical, Functions.Lng("ERR00011"))
            ' Puts the checkbox back to its previous state after a failure. Setting Checked raises
            ' CheckedChanged again, and the shortcut-existence checks decide whether that second
            ' pass changes anything.
            Check_AutoUpdate.Checked = Not Check_AutoUpdate.Checked
        End Try
    End Sub

    Private Sub FListWWWFavorite_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles FListWWWFavorite.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so the editor is only filled from a real
        ' item.
        If Not FListWWWFavorite.SelectedIndex = -1 Then
            FTextWWWFavorite.Text = FListWWWFavorite.Items(FListWWWFavorite.SelectedIndex).ToString
        End If
    End Sub

    Private Sub Button_AddFavourite_Click(sender As System.Object, e As System.EventArgs) Handles Button_AddFavourite.Click
        ' Adds a blank item and selects it. That fires SelectedIndexChanged, which copies "" into
        ' the editor, and later typing is written back to the item by
        ' FTextWWWFavorite_TextChanged.
        FListWWWFavorite.Items.Add("")
        FListWWWFavorite.SelectedIndex = FListWWWFavorite.Items.Count - 1
        FTextWWWFavorite.Focus()
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        If Not FListWWWFavorite.SelectedIndex = -1 Then
            FListWWWFavorite.Items.RemoveAt(FListWWWFavorite.SelectedIndex)
            FTextWWWFavorite.Text = ""
        End If
    End Sub

    Private Sub FTextWWWFavorite_TextChanged(sender As System.Object, e As System.EventArgs) Handles FTextWWWFavorite.TextChanged
        ' Every keystroke in the editor replaces the selected list item's text, so the list always
        ' holds the edited value.
        If Not FListWWWFavorite.SelectedIndex = -1 Then
            FListWWWFavorite.Items(FListWWWFavorite.SelectedIndex) = FTextWWWFavorite.Text
        End If
    End Sub

    Public Sub SaveWWWFavorites()
        ' The table is emptied and rebuilt from the list. Blank items are skipped but still use up
        ' an index, so for items "a", "", "b" the rows get rid 0 and 2.
        ExecuteSQL("DELETE FROM Www", False)
        For i As Integer = 0 To FListWWWFavorite.Items.Count - 1
            If FListWWWFavorite.Items(i) <> "" Then
                ExecuteSQL("INSERT INTO WWW (rid, rWWW) VALUES (" & i & ", " & SaveField(FListWWWFavorite.Items(i), 0) & ")", False)
            End If
        Next
        ' Passes FMain.FButtonWww_Address to LoadingFavouritMenu after the table has been
        ' rewritten.
        LoadingFavouritMenu(FMain.FButtonWww_Address)
    End Sub

    Private Sub LinkLabel2_LinkClicked_2(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("explorer.exe", App.PathApplicationData & "\NewRecipes")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("explorer.exe", App.PathApplicationData & "\Templates")
    End Sub

    Private Sub LinkLabel4_LinkClicked_1(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        System.Diagnostics.Process.Start("explorer.exe", App.PathApplicationData & "\Data")
    End Sub

    Private Sub LinkLabel5_LinkClicked_1(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        System.Diagnostics.Process.Start("explorer.exe", App.Path)
    End Sub

    Private Sub FStrom_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles FStrom.AfterSelect
        ' The selected node's Index is its position among its siblings, so tree nodes must be in
        ' the same order as the tabs in TabControl2; a child node picks the tab at its position
        ' under its parent.
        TabControl2.SelectTab(FStrom.SelectedNode.Index)
    End Sub

    Public Sub LoadTreeCategorySetting()
        With FTreeCategory
            ' Each tree is cleared and refilled between BeginUpdate and EndUpdate, then fully
            ' expanded. The second argument to LoadTreeCategory is False for FTreeCategory and
            ' True for FTreeCategory2.
            .Nodes.Clear()
            .BeginUpdate()
            LoadTreeCategory(FTreeCategory, False)
            .EndUpdate()
            .ExpandAll()
        End With
        With FTreeCategory2
            .Nodes.Clear()
            .BeginUpdate()
            LoadTreeCategory(FTreeCategory2, True)
            .EndUpdate()
            .ExpandAll()
        End With
    End Sub

    Private Sub FTreeCategory_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) _
                            Handles FTreeCategory.AfterSelect
        ' ReadOnly is set before the node text is copied in, so FCategory_Name_TextChanged does
        ' not write that text back into the node. ShowDetailCategory then decides whether the
        ' field becomes editable.
        FCategory_Name.ReadOnly = True
        FCategory_Name.Text = e.Node.Text
        ShowDetailCategory(e.Node.Name)
    End Sub

    Private Sub ShowDetailCategory(myID As String, Optional isMenu As Boolean = False)
        Dim FIsSystem As CheckBox
        Dim fname As String = ""
        Dim FFName As System.Windows.Forms.TextBox
        Dim FTool As System.Windows.Forms.ToolStripButton
        ' isMenu picks which checkbox, name box and delete button are updated: the CategoryMenu
        ' set or the Category set.
        If isMenu Then
            FIsSystem = FCategory2_IsSystem
            FFName = FCategory2_Name
            FTool = ToolStripButton4
            fname = "CategoryMenu"
        Else
            FIsSystem = FCategory_IsSystem
            FFName = FCategory_Name
            FTool = ToolStripButton5
            fname = "Category"
        End If
        ' The rules are that "0" and "" are system categories, keys starting with "new" are user
        ' categories, numeric ids above 499 are user categories, and all other numeric ids are
        ' system ones; for example, "500" is editable and "499" is not.
        If myID = "0" Then
            FIsSystem.Checked = True
        ElseIf Microsoft.VisualBasic.Left(myID, 3) = "new" Then
            FIsSystem.Checked = False
        ElseIf myID = "" Then
            FIsSystem.Checked = True
        ElseIf CDbl(myID) > 499 Then
            FIsSystem.Checked = False
        Else
            FIsSystem.Checked = True
        End If
        ' When App.EditInidata is set, the name box and delete button are enabled even for system
        ' categories.
        If Not App.EditInidata Then
            FFName.ReadOnly = FIsSystem.Checked
            FTool.Enabled = Not FIsSystem.Checked
        Else
            FFName.ReadOnly = False
            FTool.Enabled = True
        End If
    End Sub

    Private Sub ToolButtonIngredients_Click(sender As System.Object, e As System.EventArgs) _
                            Handles ToolButtonIngredients.Click
        ' A new child gets the key "new" plus the current time and empty text. Selecting it raises
        ' AfterSelect, and the "new" prefix makes ShowDetailCategory leave the name box editable.
        Dim x As TreeNode = FTreeCategory.SelectedNode.Nodes.Add("new" & Now, "")
        FTreeCategory.SelectedNode = x
        FCategory_Name.Focus()
    End Sub

    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) _
                            Handles ToolStripButton5.Click
        ' GetNodeCount(True) counts every descendant, so only a node with no children at any depth
        ' is removed; otherwise an error box is shown. The change affects only the tree.
        If FTreeCategory.SelectedNode.GetNodeCount(True) = 0 Then
            FTreeCategory.SelectedNode.Remove()
        Else
            Windows.Forms.MessageBox.Show(Functions.Lng("SET00123"), Functions.Lng("ERR00011"), _
                                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub FCategory_Name_TextChanged(sender As System.Object, e As System.EventArgs) _
                            Handles FCategory_Name.TextChanged
        If Not FCategory_Name.ReadOnly Then
            ' Renaming happens live in the selected tree node while the name box is editable.
            FTreeCategory.SelectedNode.Text = FCategory_Name.Text
        End If
    End Sub

    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        CatTreeMoveUp()
    End Sub

    Public Sub MoveNodeUp(ByVal Nod As TreeNode)
        Try
            If Nod.PrevNode IsNot Nothing Then
                ' A clone of the node, including its subtree, is inserted one place earlier under
                ' the same parent, and then the original is removed. Afterwards the tree holds a
                ' different TreeNode object, so other references to Nod no longer point at the
                ' node in the tree. The node must have a parent and a previous sibling.
                Nod.Parent.Nodes.Insert(Nod.Index - 1, Nod.Clone)
                Nod.Remove()
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.ToString)
        End Try
    End Sub

End Class
