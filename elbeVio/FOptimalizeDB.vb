''' <summary>
''' Runs optional maintenance tasks on the recipe database and its picture folders, each chosen by a
''' check box on this form. FBOK_Click calls one Action method per ticked box in a fixed order, then
''' shows a completion dialog and unticks every box. Each Action method bolds its own check box
''' while it works, runs SQL through ExecuteSQL or a shared helper, restores the regular font and
''' reveals a picture box as a done marker. All work runs on the UI thread, so the Refresh calls are
''' what make these changes visible before the next step blocks. ActionCheckLinkPictures and
''' ActionReductionSizeImages also read, copy and delete files under App.PicturesPath.
''' </summary>
Public Class FOptimalizeDB

    Private Sub FOptimalizeDB_Load(sender As Object, e As EventArgs) Handles Me.Load
        FLInfo.Text = ""
        ' LokalForm runs only while the caption still equals this literal, so a caption already
        ' changed elsewhere skips it.
        If Me.Text = "_Údržba databáze" Then LokalForm(Me)
        SendGAnalytics("FOptimalizeDB", "Load", "", "", "")
    End Sub

    Private Sub FBOK_Click(sender As Object, e As EventArgs) Handles FBOK.Click
        FLInfo.Text = Lng("SET00114") & "..."
        ' Repaint the label now, because the tasks below block the UI thread until they all
        ' finish.
        FLInfo.Refresh()
        ' The tasks run in the order of these lines, not the order of the boxes on the form, and
        ' each one completes before the next starts.
        If CheckBox1.Checked Then ActionClearOldCallendar()
        If CheckBox6.Checked Then ActionClearEmptyMenu()
        If CheckBox7.Checked Then ActionClearEmptyShoppingLists()
        If CheckBox3.Checked Then ActionReductionSizeImages()
        If CheckBox2.Checked Then ActionCheckLinkPictures()
        If CheckBox4.Checked Then ActionOptimalizeTags()
        If CheckBox5.Checked Then ActionOptimalizeCategories()
        If CheckBox8.Checked Then ActionDeletePacks()

        FLInfo.Text = Lng("DAT00021")

        ' Show is modeless, so the code below runs at once and the boxes are cleared while the
        ' dialog is still open.
        With My.Forms.FOkDialog
            .FText.Text = Lng("SET00113")
            .Show()
        End With

        ' After clearing, a second click on OK does nothing until boxes are ticked again; the done
        ' picture boxes stay visible.
        CheckBox1.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox3.Checked = False
        CheckBox2.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox8.Checked = False
    End Sub

    ''' <summary>Smaže záznamy z kalendáře starší než 1 den</summary>
    Sub ActionClearOldCallendar()
        ' Bold marks the task in progress, and the Refresh makes it show before the blocking SQL
        ' call.
        CheckBox1.Font = New System.Drawing.Font(CheckBox1.Font.FontFamily, CheckBox1.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox1.Refresh()
        ' Rows with rDate strictly below the cutoff are deleted: if eDateToInteger(Now) returns
        ' 1000, the cutoff is 999, so rows dated 999 or later stay and 998 or earlier go.
        ExecuteSQL("DELETE FROM Callendar WHERE rDate < " & SaveField(CStr(eDateToInteger(Now) - 1), 1), False)
        CheckBox1.Font = New System.Drawing.Font(CheckBox1.Font.FontFamily, CheckBox1.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox1.Refresh()
        PictureBox2.Visible = True
        PictureBox2.Refresh()
    End Sub

    ''' <summary>Smaže prázdná jídelní menu</summary>
    Sub ActionClearEmptyMenu()
        CheckBox6.Font = New System.Drawing.Font(CheckBox6.Font.FontFamily, CheckBox6.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox6.Refresh()
        ' A menu is deleted when no DININGMENUROWS row names it in RPARENT_ID; the GROUP BY only
        ' collapses repeated parent IDs in the subquery.
        ExecuteSQL("DELETE FROM DININGMENU WHERE NOT rID IN (SELECT RPARENT_ID FROM DININGMENUROWS GROUP BY RPARENT_ID)", False)
        CheckBox6.Font = New System.Drawing.Font(CheckBox6.Font.FontFamily, CheckBox6.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox6.Refresh()
        PictureBox3.Visible = True
        PictureBox3.Refresh()
    End Sub

    ''' <summary>Kontroluje záznamy v tabulce vazby obrázků</summary>
    Sub ActionCheckLinkPictures()
        CheckBox2.Font = New System.Drawing.Font(CheckBox2.Font.FontFamily, CheckBox2.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox2.Refresh()

        Dim fFotoZaznamu As Integer = -1
        Dim fIsFile = False, fSql As String = "", fEditedItem = False
        ' Each result array is indexed (column, row): column 0 holds rID and column 1 the file
        ' name, so the loops run over dimension 2.
        Dim fImageArray(,) As String = SelectSQLArrayExpanded("SELECT rID, rPicture FROM Recipe WHERE not rPicture IS NULL")
        Dim fImageAuthorArray(,) As String = SelectSQLArrayExpanded("SELECT rID, rPictureAuthor FROM Recipe WHERE not rPictureAuthor IS NULL")
        Dim fImageIngredientArray(,) As String = SelectSQLArrayExpanded("SELECT rID, rPicture FROM Ingredients WHERE not rPicture IS NULL")
        Dim fImageProcedureArray(,) As String = GetListProcedurepictures()
        ' Each of the four folders is paired with one database column: Main with Recipe.rPicture,
        ' Author with Recipe.rPictureAuthor, Ingredient with Ingredients.rPicture and Procedure
        ' with names inside Recipe.rProcedure.
        Dim LDir() As String = IO.Directory.GetFiles(App.PicturesPath & "\Main\")
        Dim LAuthorDir() As String = IO.Directory.GetFiles(App.PicturesPath & "\Author\")
        Dim LIngredientDir() As String = IO.Directory.GetFiles(App.PicturesPath & "\Ingredient\")
        Dim LProcedureDir() As String = IO.Directory.GetFiles(App.PicturesPath & "\Procedure\")
        Dim x As Integer, lId As String

        ' kontrola u receptů
        For x = 0 To UBound(fImageArray, 2)
            ' Rows with an empty rID are skipped and left unchanged.
            If Not (fImageArray(0, x) = "") Then
                fIsFile = IO.File.Exists(App.PicturesPath & "\Main\" & fImageArray(1, x))
                If Not fIsFile Then
                    ExecuteSQL("UPDATE Recipe SET rPicture = NULL WHERE rID = " & SaveField(fImageArray(0, x), 0), False)
                    fEditedItem = True
                End If
            End If

            fFotoZaznamu += 1
        Next
        For x = 0 To UBound(fImageAuthorArray, 2)
            If Not (fImageAuthorArray(0, x) = "") Then
                fIsFile = IO.File.Exists(App.PicturesPath & "\Author\" & fImageAuthorArray(1, x))
                If Not fIsFile Then
                    ExecuteSQL("UPDATE Recipe SET rPictureAuthor = NULL WHERE rID = " & SaveField(fImageAuthorArray(0, x), 0), False)
                    fEditedItem = True
                End If
            End If

            fFotoZaznamu += 1
        Next
        For x = 0 To UBound(fImageIngredientArray, 2)
            If Not (fImageIngredientArray(0, x) = "") Then
                fIsFile = IO.File.Exists(App.PicturesPath & "\Ingredient\" & fImageIngredientArray(1, x))
                If Not fIsFile Then
                    ExecuteSQL("UPDATE Ingredients SET rPicture = NULL WHERE rID = " & SaveField(fImageIngredientArray(0, x), 0), False)
                    fEditedItem = True
                End If
            End If

            fFotoZaznamu += 1
        Next
        For x = 0 To UBound(fImageProcedureArray, 2)
            ' Procedure pictures live inside the rProcedure text rather than in their own column,
            ' so both the ID and the name must be non-empty before a lookup is made.
            If Not (fImageProcedureArray(0, x) = "") And fImageProcedureArray(1, x) <> "" Then
                fIsFile = IO.File.Exists(App.PicturesPath & "\Procedure\" & fImageProcedureArray(1, x))
                If Not fIsFile Then
                    fSql = SelectSQL("SELECT rProcedure FROM Recipe WHERE rID = " & SaveField(fImageProcedureArray(0, x), 0))
                    ' The missing name is cut out of the procedure text and the whole text is
                    ' written back, since no single column can be nulled.
                    fSql = ReplacedString(fSql, fImageProcedureArray(1, x), "")
                    ExecuteSQL("UPDATE Recipe SET rProcedure = " & SaveField(fSql, 0) & " WHERE rID = " & SaveField(fImageProcedureArray(0, x), 0), False)
                    fEditedItem = True
                End If
            End If

            fFotoZaznamu += 1
        Next
        ' /kontrola u receptů

        'kontrola obrázků jestli je odkazů v SQL
        If UBound(LDir) > -1 Then
            For x = 0 To UBound(LDir)
                If LCase(Strings.Right(LDir(x), 4)) = ".gif" Or LCase(Strings.Right(LDir(x), 4)) = ".jpg" Or LCase(Strings.Right(LDir(x), 4)) = ".tif" Or LCase(Strings.Right(LDir(x), 4)) = ".bmp" Then
                    fSql = mFileSuck(LDir(x))
                    If SelectSQL("SELECT rID FROM Recipe WHERE rPicture = " & SaveField(fSql, 0)) = "" Then
                        ' The part of the name up to the first dot is taken as a record ID: for
                        ' "125.jpg" InStr returns 5 and Left keeps "125."; a name with no dot
                        ' gives InStr 0 and an empty string.
                        fSql = Strings.Left(fSql, InStr(fSql, "."))
                        fSql = RemoveLastSeparator(fSql, ".")
                        ' A file whose name yields no ID is deleted outright.
                        If Not fSql = "" Then
                            ' If a record with that ID exists the file is written into its column;
                            ' otherwise the file is deleted.
                            lId = SelectSQL("SELECT rId FROM Recipe WHERE rID = " & SaveField(fSql, 0))
                            If Not lId = "" Then
                                ExecuteSQL("UPDATE Recipe SET rPicture = " & SaveField(mFileSuck(LDir(x)), 0) & " WHERE rID = " & SaveField(lId, 0), False)
                            Else
                                IO.File.Delete(LDir(x))
                            End If
                        Else
                            IO.File.Delete(LDir(x))
                        End If
                        ' Set whether the file was relinked or deleted.
                        fEditedItem = True
                    End If
                End If
                fFotoZaznamu += 1
            Next
        End If

        ' Same rule as the Main folder, checked against Recipe.rPictureAuthor.
        If UBound(LAuthorDir) > -1 Then
            For x = 0 To UBound(LAuthorDir)
                If LCase(Strings.Right(LAuthorDir(x), 4)) = ".gif" Or LCase(Strings.Right(LAuthorDir(x), 4)) = ".jpg" Or LCase(Strings.Right(LAuthorDir(x), 4)) = ".tif" Or LCase(Strings.Right(LAuthorDir(x), 4)) = ".bmp" Then
                    fSql = mFileSuck(LAuthorDir(x))
                    If SelectSQL("SELECT rID FROM Recipe WHERE rPictureAuthor = " & SaveField(fSql, 0)) = "" Then
                        fSql = Strings.Left(fSql, InStr(fSql, "."))
                        fSql = RemoveLastSeparator(fSql, ".")
                        If Not fSql = "" Then
                            lId = SelectSQL("SELECT rId FROM Recipe WHERE rID = " & SaveField(fSql, 0))
                            If Not lId = "" Then
                                ExecuteSQL("UPDATE Recipe SET rPictureAuthor = " & SaveField(mFileSuck(LAuthorDir(x)), 0) & " WHERE rID = " & SaveField(lId, 0), False)
                            Else
                                IO.File.Delete(LAuthorDir(x))
                            End If
                        Else
                            IO.File.Delete(LAuthorDir(x))
                        End If
                        fEditedItem = True
                    End If
                End If
                fFotoZaznamu += 1
            Next
        End If

        ' Same rule again, against the Ingredients table.
        If UBound(LIngredientDir) > -1 Then
            For x = 0 To UBound(LIngredientDir)
                If LCase(Strings.Right(LIngredientDir(x), 4)) = ".gif" Or LCase(Strings.Right(LIngredientDir(x), 4)) = ".jpg" Or LCase(Strings.Right(LIngredientDir(x), 4)) = ".tif" Or LCase(Strings.Right(LIngredientDir(x), 4)) = ".bmp" Then
                    fSql = mFileSuck(LIngredientDir(x))
                    If SelectSQL("SELECT rID FROM Ingredients WHERE rPicture = " & SaveField(fSql, 0)) = "" Then
                        fSql = Strings.Left(fSql, InStr(fSql, "."))
                        fSql = RemoveLastSeparator(fSql, ".")
                        If Not fSql = "" Then
                            lId = SelectSQL("SELECT rId FROM Ingredients WHERE rID = " & SaveField(fSql, 0))
                            If Not lId = "" Then
                                ExecuteSQL("UPDATE Ingredients SET rPicture = " & SaveField(mFileSuck(LIngredientDir(x)), 0) & " WHERE rID = " & SaveField(lId, 0), False)
                            Else
                                IO.File.Delete(LIngredientDir(x))
                            End If
                        Else
                            IO.File.Delete(LIngredientDir(x))
                        End If
                        fEditedItem = True
                    End If
                End If
                fFotoZaznamu += 1
            Next
        End If

        If UBound(LProcedureDir) > -1 Then
            For x = 0 To UBound(LProcedureDir)
                If LCase(Strings.Right(LProcedureDir(x), 4)) = ".gif" Or LCase(Strings.Right(LProcedureDir(x), 4)) = ".jpg" Or LCase(Strings.Right(LProcedureDir(x), 4)) = ".tif" Or LCase(Strings.Right(LProcedureDir(x), 4)) = ".bmp" Then
                    fSql = mFileSuck(LProcedureDir(x))
                    ' A procedure file counts as referenced when rProcedure contains its name
                    ' wrapped in <I> and </I>, matched with LIKE.
                    If SelectSQL("SELECT rID FROM Recipe WHERE rProcedure LIKE " & SaveField("%<I>" & fSql & "</I>%", 0)) = "" Then
                        fSql = Strings.Left(fSql, InStr(fSql, "."))
                        fSql = RemoveLastSeparator(fSql, ".")
                        If Not fSql = "" Then
                            lId = SelectSQL("SELECT rId FROM Recipe WHERE rID = " & SaveField(fSql, 0))
                            If Not lId = "" Then
                                ' An unreferenced procedure file whose leading number matches a
                                ' recipe is written into that recipe's rPicture column.
                                ExecuteSQL("UPDATE Recipe SET rPicture = " & SaveField(mFileSuck(LProcedureDir(x)), 0) & " WHERE rID = " & SaveField(lId, 0), False)
                            Else
                                IO.File.Delete(LProcedureDir(x))
                            End If
                        Else
                            IO.File.Delete(LProcedureDir(x))
                        End If
                        fEditedItem = True
                    End If
                End If
                fFotoZaznamu += 1
            Next
        End If

        ' The media flag is rebuilt in two steps, reset then set, and must come after the passes
        ' above so it sees the columns just nulled or relinked.
        ExecuteSQL("UPDATE RECIPE SET RISMEDIAINCLUDE = 0 WHERE RISMEDIAINCLUDE = 1", False)
        ExecuteSQL("UPDATE RECIPE SET RISMEDIAINCLUDE = 1 WHERE RPICTURE IS NOT NULL OR RVIDEO IS NOT NULL", False)

        CheckBox2.Font = New System.Drawing.Font(CheckBox2.Font.FontFamily, CheckBox2.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox2.Refresh()
        PictureBox6.Visible = True
        PictureBox6.Refresh()
    End Sub

    ''' <summary>Zmenší velikost obrázků</summary>
    Sub ActionReductionSizeImages()
        Dim S As Long = 0
        ' Only these three folders are resized; the Procedure folder is not included.
        Dim LSubDir() As String = Split("Main,Ingredient,Author", ",")
        Dim Files() As String, LFilePath As String, LdisplayCount As Integer, G As Long, H As Long, A As Long
        Dim NewFilePath As String, Files1() As String

        CheckBox3.Font = New System.Drawing.Font(CheckBox3.Font.FontFamily, CheckBox3.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox3.Refresh()

        ReDim Preserve Files1(0)

        For LdisplayCount = 0 To UBound(LSubDir)
            ' The temp folder is emptied before each source folder so the copies below start from
            ' a clean directory.
            ClearDirectory(App.PathApplicationData & "\Temp\~2")
            Files = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~2")
            ' The folder is processed only when the temp folder holds no file (UBound -1) or one
            ' file (UBound 0) after clearing.
            If UBound(Files) = 0 Or UBound(Files) = -1 Then

                Files = IO.Directory.GetFiles(App.PicturesPath & "\" & LSubDir(LdisplayCount))

                ' Every file in the source folder is copied, whatever its extension, under the
                ' name returned by mFileSuck.
                For G = 0 To UBound(Files)
                    NewFilePath = App.PathApplicationData & "\Temp\~2\" & mFileSuck(Files(G))
                    IO.File.Copy(Files(G), NewFilePath)
                Next

                Files = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~2")

                For G = 0 To UBound(Files)
                    ' Only .jpg and .gif are checked for size; .tif and .bmp files are left as
                    ' they are.
                    If LCase(Strings.Right(Files(G), 4)) = ".jpg" Or LCase(Strings.Right(Files(G), 4)) = ".gif" Then
                        ' The copy in Temp\~2 is loaded rather than the original because
                        ' Image.FromFile keeps its file locked while the image is in use. Loading
                        ' the original would make the File.Delete below fail. The size is the
                        ' image's own: Mono's AutoSize does not resize the hidden picture box.
                        FMain.FmPicture.Image = Image.FromFile(Replace(Files(G), "\", IO.Path.DirectorySeparatorChar))
                        FMain.FmPicture.SizeMode = PictureBoxSizeMode.AutoSize
                        ' H is the height and A the width of the loaded copy, in pixels.
                        H = FMain.FmPicture.Image.Height
                        A = FMain.FmPicture.Image.Width
                        ' A file is resized when either side exceeds 350: a 400x300 image is
                        ' processed, a 350x350 one is not.
                        If A > 350 Or H > 350 Then
                            LFilePath = App.PicturesPath & "\" & LSubDir(LdisplayCount) & "\" & mFileSuck(Files(G))
                            ' The original is deleted first and SaveImage then writes the result
                            ' to the same path from the temp copy, with 350 as its size argument.
                            IO.File.Delete(LFilePath)
                            SaveImage(Files(G), LFilePath, 350)
                        End If
                    End If
                Next
            End If
        Next

        CheckBox3.Font = New System.Drawing.Font(CheckBox3.Font.FontFamily, CheckBox3.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox3.Refresh()
        PictureBox5.Visible = True
        PictureBox5.Refresh()
    End Sub

    Sub ActionDeletePacks()
        CheckBox8.Font = New System.Drawing.Font(CheckBox8.Font.FontFamily, CheckBox8.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox8.Refresh()
        ' No WHERE clause: every row of DownloadedPacks is removed.
        ExecuteSQL("DELETE FROM DownloadedPacks", False)
        CheckBox8.Font = New System.Drawing.Font(CheckBox8.Font.FontFamily, CheckBox8.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox8.Refresh()
        PictureBox9.Visible = True
        PictureBox9.Refresh()
    End Sub

    ''' <summary>Smaže prázdné nákupní seznamy</summary>
    Sub ActionClearEmptyShoppingLists()
        CheckBox7.Font = New System.Drawing.Font(CheckBox7.Font.FontFamily, CheckBox7.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox7.Refresh()
        ' Same rule as for dining menus: a shopping list with no SHOPPINGLISTROWS row pointing to
        ' it by RPARENT_ID is deleted.
        ExecuteSQL("DELETE FROM SHOPPINGLIST WHERE NOT rID IN (SELECT RPARENT_ID FROM SHOPPINGLISTROWS GROUP BY RPARENT_ID)", False)
        CheckBox7.Font = New System.Drawing.Font(CheckBox7.Font.FontFamily, CheckBox7.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox7.Refresh()
        PictureBox4.Visible = True
        PictureBox4.Refresh()
    End Sub

    ''' <summary>Optimalizuje strukturu štítků</summary>
    Sub ActionOptimalizeTags()
        CheckBox4.Font = New System.Drawing.Font(CheckBox4.Font.FontFamily, CheckBox4.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox4.Refresh()
        ' The work is done by OptimalizeTags; this method only adds the check box and done marker
        ' feedback.
        OptimalizeTags()
        CheckBox4.Font = New System.Drawing.Font(CheckBox4.Font.FontFamily, CheckBox4.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox4.Refresh()
        PictureBox7.Visible = True
        PictureBox7.Refresh()
    End Sub

    ''' <summary>Optimalizuje strukturu kategorií</summary>
    Sub ActionOptimalizeCategories()
        CheckBox5.Font = New System.Drawing.Font(CheckBox5.Font.FontFamily, CheckBox5.Font.Size, System.Drawing.FontStyle.Bold)
        CheckBox5.Refresh()
        ' The work is done by ChangeTextDBCategory, wrapped in the same feedback as the other
        ' tasks.
        ChangeTextDBCategory()
        CheckBox5.Font = New System.Drawing.Font(CheckBox5.Font.FontFamily, CheckBox5.Font.Size, System.Drawing.FontStyle.Regular)
        CheckBox5.Refresh()
        PictureBox8.Visible = True
        PictureBox8.Refresh()
    End Sub

    Private Sub FBStorno_Click(sender As Object, e As EventArgs) Handles FBStorno.Click
        ' Closes without running any task, whatever boxes are ticked.
        Me.Close()
    End Sub

End Class
