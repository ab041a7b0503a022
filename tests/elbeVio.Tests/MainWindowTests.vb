Imports System.IO
Imports System.Reflection

''' <summary>
''' The Recipes and Menu tabs of the main window: grid loading and search, marking rows, deleting,
''' mass correction and advanced search, favourites, menus and the in-app elbeviosite: links; the
''' window's place kept from one start to the next.
''' </summary>
Public Class MainWindowTests

    ''' <summary>The program's main window (its default instance).</summary>
    Private Shared ReadOnly Property Win As elbeVio.FMain
        Get
            Return elbeVio.My.MyProject.Forms.FMain
        End Get
    End Property

    ''' <summary>
    ''' A new data folder and the main window on the Recipes tab with no search text or filter.
    ''' FMain_Load runs once; when the window is already open it is pointed at the new database.
    ''' </summary>
    Private Shared Sub StartMainWindow()
        TestEnv.StartProgram()
        If Win.Visible Then elbeVio.Main.App.AppReady = True Else Win.Show()
        elbeVio.Main.App.AppRedyUserAction = True
        elbeVio.Main.NoAutoChangePreview = True
        Win.FTHledejText.Text = ""
        Win.FCIsBio.Checked = False
        elbeVio.Main.NoAutoChangePreview = False
        Win.TabControl1.SelectedTab = Win.TabControl1.TabPages("FTabRecipes")
    End Sub

    Private Shared Sub Exec(ParamArray mSQL() As String)
        For Each mText As String In mSQL
            Assert.Equal("OK", elbeVio.AuxiliaryFunction.ExecuteSQL(mText))
        Next
    End Sub

    ''' <summary>Shows all categories in the recipe grid (as a click on the tree's top node).</summary>
    Private Shared Sub ShowAllRecipes()
        SelectNode(Win.FStrom.Nodes(0))
        Win.FBHledej.PerformClick()
    End Sub

    Private Shared Sub SelectNode(mNode As TreeNode)
        Win.FStrom.SelectedNode = Nothing
        Win.FStrom.SelectedNode = mNode
    End Sub

    ''' <summary>The IDs in the grid, sorted and joined by commas.</summary>
    Private Shared Function GridIds(mGrid As DataGridView) As String
        Dim mIds As New List(Of String)
        For Each mRow As DataGridViewRow In mGrid.Rows
            mIds.Add(Trim(Convert.ToString(mRow.Cells(0).Value)))
        Next
        mIds.Sort()
        Return String.Join(",", mIds)
    End Function

    Private Shared Function RowOf(mGrid As DataGridView, mID As String) As DataGridViewRow
        Return mGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(Convert.ToString(r.Cells(0).Value)) = mID)
    End Function

    Private Shared Sub MakeCurrent(mGrid As DataGridView, mID As String)
        mGrid.ClearSelection()
        mGrid.CurrentCell = RowOf(mGrid, mID).Cells(2)
    End Sub

    Private Shared Sub Mark(mGrid As DataGridView, ParamArray mIDs() As String)
        For Each mID As String In mIDs
            RowOf(mGrid, mID).Cells("MARK").Value = True
        Next
    End Sub

    Private Shared Function MarkedIds(mGrid As DataGridView) As String
        Dim mIds As New List(Of String)
        For Each mRow As DataGridViewRow In mGrid.Rows
            If Convert.ToString(mRow.Cells("MARK").Value) = "True" Then mIds.Add(Trim(Convert.ToString(mRow.Cells(0).Value)))
        Next
        mIds.Sort()
        Return String.Join(",", mIds)
    End Function

    Private Shared Sub CallHandler(mName As String, ParamArray mArgs() As Object)
        GetType(elbeVio.FMain).GetMethod(mName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Win, mArgs)
    End Sub

    ''' <summary>
    ''' What to do in the next modal form of that type, run from its own message loop (so a dialog it
    ''' opens in turn is answered too); the form is closed afterwards.
    ''' </summary>
    Private Shared Sub OnDialog(mType As String, mAction As Action(Of Form))
        TestEnv.DialogActions(mType) = Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                                                  Try
                                                                                      mAction(f)
                                                                                  Finally
                                                                                      If f.Visible Then f.Close()
                                                                                  End Try
                                                                              End Sub))
    End Sub

    ''' <summary>A JPEG picture of the given size, as the program stores them.</summary>
    Private Shared Sub SaveJpg(mFile As String, mWidth As Integer, mHeight As Integer)
        Directory.CreateDirectory(Path.GetDirectoryName(mFile))
        Using mBitmap As New Bitmap(mWidth, mHeight)
            mBitmap.Save(mFile, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    ''' <summary>A convertible recipe for 4 portions with 250 g of flour.</summary>
    Private Shared Sub AddPortionRecipe()
        Exec("INSERT INTO RECIPE (RID, RNAME, RBODYCOUNT, RUNIT) VALUES ('V1', 'Knedlíky', 4, 'porce')",
             "INSERT INTO INGREDIENTS (RID, RRECIPE_ID, RLIST, RCAPTION, RQUANTITY, RUNIT) VALUES ('V1-1', 'V1', 1, 'mouka', 250, 'g')")
    End Sub

    <Fact>
    Public Sub RecipeGridFollowsTheTreeAndHidesFaultyRecipes()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME) VALUES ('T1', 'Guláš')",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T2', 'Bramborák')",
             "INSERT INTO RECIPE (RID, RNAME, RISERRORRECIPE) VALUES ('T3', 'Guláš chybný', 1)",
             "INSERT INTO CATEGORIESLINK (RCATEGORY_ID, ITEM_ID) VALUES (2, 'T1')",
             "INSERT INTO CATEGORIESLINK (RCATEGORY_ID, ITEM_ID) VALUES (2, 'T3')")
        ' The top node and then the search button: the grid is loaded twice in a row.
        ShowAllRecipes()
        Assert.Equal("T1,T2", GridIds(Win.FGrid))
        ' The columns take their stored shares of the grid ("…|38,13559|…", in Czech format).
        Assert.Equal(CInt(Win.FGrid.Width * 38.13559 / 100), Win.FGrid.Columns(2).Width)
        SelectNode(Win.FStrom.Nodes(0).Nodes("2"))
        Assert.Equal("T1", GridIds(Win.FGrid))
        SelectNode(Win.FStrom.Nodes("ErrorRecipe"))
        Assert.Equal("T3", GridIds(Win.FGrid))
    End Sub

    <Fact>
    Public Sub FullTextSearchAndQuickFilterNarrowTheGrid()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME) VALUES ('T1', 'Guláš')",
             "INSERT INTO RECIPE (RID, RNAME, RNOTE) VALUES ('T2', 'Knedlíky', 'ke gulasi')",
             "INSERT INTO RECIPE (RID, RNAME, RISBIO) VALUES ('T3', 'Palačinky', 1)",
             "INSERT INTO RECIPE (RID, RNAME, RPROCEDURE, RISBIO) VALUES ('T4', 'Polévka', 'jako gulas', 1)")
        ShowAllRecipes()
        ' A leading space adds no empty term.
        Win.FTHledejText.Text = " gulas"
        Win.FBHledej.PerformClick()
        Assert.Equal("T2,T4", GridIds(Win.FGrid))
        Win.FTHledejText.Text = "gulas"
        Win.FBHledej.PerformClick()
        Assert.Equal("T2,T4", GridIds(Win.FGrid))
        Assert.Equal("gulas", Win.FTHledejText.Text)
        Win.FCIsBio.Checked = True
        Assert.Equal("T4", GridIds(Win.FGrid))
        ' The clear button drops the text, the Bio filter stays.
        Win.FBNoHledej.PerformClick()
        Assert.Equal("T3,T4", GridIds(Win.FGrid))
        Assert.True(Win.FCIsBio.Checked)
        ' The toolbar's quick-search box has its designed width and moves to the first name that
        ' starts with its text.
        Win.ToolStrip2.PerformLayout()
        Assert.Equal(200, Win.FQuickSearch.TextBox.Width)
        Win.FQuickSearch.Text = "pol"
        Assert.Equal("T4", Trim(CStr(Win.FGrid.CurrentRow.Cells(0).Value)))
    End Sub

    <Fact>
    Public Sub GridContextMenuMarksRows()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME) VALUES ('T1', 'Guláš')",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T2', 'Knedlíky')",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T3', 'Palačinky')")
        ShowAllRecipes()
        Win.ToolStripMenuItem13.PerformClick()
        Assert.Equal("T1,T2,T3", MarkedIds(Win.FGrid))
        Win.ToolStripMenuItem14.PerformClick()
        Assert.Equal("", MarkedIds(Win.FGrid))
        MakeCurrent(Win.FGrid, "T2")
        Win.ToolStripMenuItem11.PerformClick()
        Assert.Equal("T2", MarkedIds(Win.FGrid))
        Win.ToolStripMenuItem15.PerformClick()
        Assert.Equal("T1,T3", MarkedIds(Win.FGrid))
        ' The marked rows are what the toolbar actions take; the status bar counts them.
        Assert.Equal("T1,T3", String.Join(",", elbeVio.Functions.GetSelectGridRow(Win.FGrid).OrderBy(Function(x) x)))
        Assert.EndsWith(": 2)", Win.FTInfo.Text)
    End Sub

    <Fact>
    Public Sub DeleteRecipeMarksItFaultyOrRemovesItWithItsRowsAndPictures()
        StartMainWindow()
        Dim mPictures As String = TestEnv.Native(elbeVio.Main.App.PicturesPath)
        For Each mFile As String In {"Main/t1.jpg", "Author/t1a.jpg", "Ingredient/i1.jpg", "Ingredient/shared.jpg"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(mPictures, mFile)))
            File.WriteAllText(Path.Combine(mPictures, mFile), "jpg")
        Next
        Exec("INSERT INTO RECIPE (RID, RNAME, RPICTURE, RPICTUREAUTHOR) VALUES ('T1', 'Guláš', 't1.jpg', 't1a.jpg')",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T2', 'Knedlíky')",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T3', 'Palačinky')",
             "INSERT INTO INGREDIENTS (RID, RRECIPE_ID, RLIST, RCAPTION, RPICTURE) VALUES ('I1', 'T1', 1, 'maso', 'i1.jpg')",
             "INSERT INTO INGREDIENTS (RID, RRECIPE_ID, RLIST, RCAPTION, RPICTURE) VALUES ('I2', 'T1', 2, 'cibule', 'shared.jpg')",
             "INSERT INTO INGREDIENTS (RID, RRECIPE_ID, RLIST, RCAPTION, RPICTURE) VALUES ('I3', 'T2', 1, 'cibule', 'shared.jpg')",
             "INSERT INTO TAGS (RID, RTEXT) VALUES (1, 'maso')",
             "INSERT INTO TAGSLINK (RTAG_ID, RLINK_ID, RTYPELINK) VALUES (1, 'T1', 0)")
        ShowAllRecipes()

        Mark(Win.FGrid, "T3")
        TestEnv.DialogActions("FDeleteRecipe") = Sub(f)
                                                     CType(f, elbeVio.FDeleteRecipe).RadioButton1.Checked = True
                                                     CType(f, elbeVio.FDeleteRecipe).OK_Button.PerformClick()
                                                 End Sub
        Win.ToolStripButton20.PerformClick()
        Assert.Equal("1", TestEnv.Sql("SELECT RISERRORRECIPE FROM RECIPE WHERE RID = 'T3'"))
        Assert.Equal("T1,T2", GridIds(Win.FGrid))

        Mark(Win.FGrid, "T1")
        TestEnv.DialogActions("FDeleteRecipe") = Sub(f)
                                                     CType(f, elbeVio.FDeleteRecipe).RadioButton2.Checked = True
                                                     CType(f, elbeVio.FDeleteRecipe).OK_Button.PerformClick()
                                                 End Sub
        Win.ToolStripButton20.PerformClick()
        Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM RECIPE WHERE RID = 'T1'"))
        Assert.Equal("I3", TestEnv.Sql("SELECT LIST(RID) FROM INGREDIENTS"))
        Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM TAGSLINK"))
        Assert.Equal("T2", GridIds(Win.FGrid))
        ' Its picture files go, a picture another recipe still uses stays.
        Assert.False(File.Exists(Path.Combine(mPictures, "Main/t1.jpg")))
        Assert.False(File.Exists(Path.Combine(mPictures, "Author/t1a.jpg")))
        Assert.False(File.Exists(Path.Combine(mPictures, "Ingredient/i1.jpg")))
        Assert.True(File.Exists(Path.Combine(mPictures, "Ingredient/shared.jpg")))
    End Sub

    <Fact>
    Public Sub MassCorrectionWritesTheChosenFieldsToMarkedRecipes()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME, RRATING, RNOTE) VALUES ('T1', 'Guláš', 1, 'stará')",
             "INSERT INTO RECIPE (RID, RNAME, RRATING, RNOTE) VALUES ('T2', 'Knedlíky', 1, 'stará')",
             "INSERT INTO RECIPE (RID, RNAME, RRATING, RNOTE) VALUES ('T3', 'Palačinky', 1, 'stará')")
        ShowAllRecipes()
        Mark(Win.FGrid, "T1", "T3")
        ' A fresh dialog, as at program start (it keeps the fields ticked last time).
        elbeVio.My.MyProject.Forms.FMassCorrection = Nothing
        TestEnv.DialogActions("FMassCorrection") = Sub(f)
                                                       Dim mForm As elbeVio.FMassCorrection = CType(f, elbeVio.FMassCorrection)
                                                       mForm.CheckBox5.Checked = True
                                                       mForm.CheckBox11.Checked = True
                                                       mForm.OK_Button.PerformClick()
                                                       mForm.FTComment.Text = "Podávat s chlebem"
                                                       mForm.FTRatingA.Value = 4
                                                       mForm.OK_Button.PerformClick()
                                                   End Sub
        Win.ToolStripButton21.PerformClick()
        Assert.False(elbeVio.My.MyProject.Forms.FMassCorrection.Visible)
        Assert.Equal("T1:4:Podávat s chlebem,T2:1:stará,T3:4:Podávat s chlebem",
                     TestEnv.Sql("SELECT LIST(TRIM(RID) || ':' || RRATING || ':' || CAST(RNOTE AS VARCHAR(100)), ',') FROM (SELECT * FROM RECIPE ORDER BY RID)"))
    End Sub

    <Fact>
    Public Sub AdvancedSearchShowsOnlyMatchingRecipes()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME, RTIME) VALUES ('T1', 'Hovězí guláš', 45)",
             "INSERT INTO RECIPE (RID, RNAME, RTIME) VALUES ('T2', 'Rychlý guláš', 10)",
             "INSERT INTO RECIPE (RID, RNAME, RTIME) VALUES ('T3', 'Bramborák', 45)",
             "INSERT INTO RECIPE (RID, RNAME, RTIME, RISERRORRECIPE) VALUES ('T4', 'Starý guláš', 45, 1)")
        ShowAllRecipes()
        ' A fresh dialog, as at program start (it keeps the fields ticked last time).
        elbeVio.My.MyProject.Forms.FMassCorrection = Nothing
        TestEnv.DialogActions("FMassCorrection") = Sub(f)
                                                       Dim mForm As elbeVio.FMassCorrection = CType(f, elbeVio.FMassCorrection)
                                                       mForm.CheckBox16.Checked = True
                                                       mForm.CheckBox9.Checked = True
                                                       mForm.OK_Button.PerformClick()
                                                       mForm.FTName.Text = "guláš"
                                                       mForm.FTTime_min.Value = 30
                                                       mForm.FTTime_hour2.Value = 1
                                                       mForm.OK_Button.PerformClick()
                                                   End Sub
        Win.Button14.PerformClick()
        Assert.Equal("T1", GridIds(Win.FGrid))
    End Sub

    <Fact>
    Public Sub FavouriteToggleFromGridContextMenu()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME, RFAVOURITE) VALUES ('T1', 'Guláš', 1)",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T2', 'Knedlíky')")
        ShowAllRecipes()
        ' Each click turns over the favourite mark of the current recipe, whatever the menu showed last.
        MakeCurrent(Win.FGrid, "T1")
        Win.ToolStripMenuItem6.PerformClick()
        Assert.Equal("0", TestEnv.Sql("SELECT RFAVOURITE FROM RECIPE WHERE RID = 'T1'"))
        Win.ToolStripMenuItem6.PerformClick()
        Assert.Equal("1", TestEnv.Sql("SELECT RFAVOURITE FROM RECIPE WHERE RID = 'T1'"))
        MakeCurrent(Win.FGrid, "T2")
        Win.ToolStripMenuItem6.PerformClick()
        Assert.Equal("1", TestEnv.Sql("SELECT RFAVOURITE FROM RECIPE WHERE RID = 'T2'"))
        Assert.True(Win.ToolStripMenuItem6.Checked)
        SelectNode(Win.FStrom.Nodes("Favorite"))
        Assert.Equal("T1,T2", GridIds(Win.FGrid))
    End Sub

    <Fact>
    Public Sub MenuToolbarEditsAndDeletesTheSelectedMenus()
        ' A new window, whose menu tab is loaded for the first time below.
        Win.Close()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME) VALUES ('T1', 'Guláš')",
             "INSERT INTO CATEGORIESLINK (RCATEGORY_ID, ITEM_ID) VALUES (2, 'T1')",
             "INSERT INTO DININGMENU (RID, RNAME) VALUES ('M1', 'Nedělní oběd')",
             "INSERT INTO DININGMENU (RID, RNAME) VALUES ('M2', 'Večeře')",
             "INSERT INTO DININGMENUROWS (RID, RPARENT_ID, RLIST, RRECIPE_ID) VALUES ('R1', 'M1', 1, 'T1')",
             "INSERT INTO DININGMENUROWS (RID, RPARENT_ID, RLIST, RRECIPE_ID) VALUES ('R2', 'M2', 1, 'T1')",
             "INSERT INTO TAGS (RID, RTEXT) VALUES (1, 'svátek')",
             "INSERT INTO TAGSLINK (RTAG_ID, RLINK_ID, RTYPELINK) VALUES (1, 'M1', 1)")
        ' After a search on the Recipes tab, the menu tab's first load lists the menus with the
        ' menus' own filter, not the recipes' one.
        ShowAllRecipes()
        Win.TabControl1.SelectedTab = Win.TabControl1.TabPages("FTabMenu")
        Assert.Equal("M1,M2", GridIds(Win.FGrid2))
        Assert.Equal(CInt(Win.FGrid2.Width * 63.48074 / 100), Win.FGrid2.Columns(2).Width)

        ' Delete asks first; No keeps everything.
        Mark(Win.FGrid2, "M1")
        TestEnv.Answers.Enqueue(DialogResult.No)
        Win.ToolStripButton28.PerformClick()
        Assert.Equal("2", TestEnv.Sql("SELECT count(*) FROM DININGMENU"))

        ' Edit opens the menu editor on the current menu.
        MakeCurrent(Win.FGrid2, "M2")
        Dim mSeen As String = ""
        TestEnv.DialogActions("FEditMenu") = Sub(f)
                                                 mSeen = CType(f, elbeVio.FEditMenu).FID.Text & "|" & CType(f, elbeVio.FEditMenu).FTName.Text
                                                 f.DialogResult = DialogResult.Cancel
                                             End Sub
        Win.ToolStripButton26.PerformClick()
        Assert.Equal("M2|Večeře", mSeen)

        ' Yes deletes the marked menu with its rows and tags.
        Win.ToolStripButton28.PerformClick()
        Assert.Equal("M2", TestEnv.Sql("SELECT LIST(RID) FROM DININGMENU"))
        Assert.Equal("R2", TestEnv.Sql("SELECT LIST(RID) FROM DININGMENUROWS"))
        Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM TAGSLINK"))
        Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM TAGS"))
        Assert.Equal("M2", GridIds(Win.FGrid2))

        ' Back on the Recipes tab, a category still loads after the menu grid has.
        Win.TabControl1.SelectedTab = Win.TabControl1.TabPages("FTabRecipes")
        SelectNode(Win.FStrom.Nodes(0).Nodes("2"))
        Assert.Equal("T1", GridIds(Win.FGrid))
    End Sub

    <Fact>
    Public Sub InAppLinksReachTheirCommands()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME) VALUES ('T1', 'Guláš')",
             "INSERT INTO RECIPE (RID, RNAME, RFAVOURITE) VALUES ('T2', 'Knedlíky', 1)")
        ShowAllRecipes()
        Win.TabControl1.SelectedTab = Win.TabControl1.TabPages("FTabStart")

        Dim mSeen As String = ""
        TestEnv.DialogActions("FView") = Sub(f)
                                             mSeen = CType(f, elbeVio.FView).Text_ID.Text & "|" & f.Text
                                             f.Close()
                                         End Sub
        Dim mArgs As New WebBrowserNavigatingEventArgs(New Uri("elbeviosite:openrecipe=T1"), "")
        CallHandler("FHtmlStart_Navigating", Win.FHtmlStart, mArgs)
        Assert.True(mArgs.Cancel)
        Assert.Equal("T1|Guláš", mSeen)

        ' The favourites tile of the start page loads its query into the recipe grid.
        Dim mLink As String = System.Text.RegularExpressions.Regex.Match(elbeVio.xFunction.CreateStartPage(), "href=""(elbeviosite:openrecipecondition=[^""]*rFavourite[^""]*)""").Groups(1).Value
        CallHandler("FHtmlStart_Navigating", Win.FHtmlStart, New WebBrowserNavigatingEventArgs(New Uri(mLink), ""))
        Assert.Equal("FTabRecipes", Win.TabControl1.SelectedTab.Name)
        Assert.Equal("T2", GridIds(Win.FGrid))
    End Sub

    <Fact>
    Public Sub RecipeGridLoadedBehindTheMenuTabKeepsItsColumns()
        ' A new window on its start page: the Menu tab loads the recipe grid while its page is hidden.
        Win.Close()
        TestEnv.StartProgram()
        Exec("INSERT INTO RECIPE (RID, RNAME) VALUES ('T1', 'Guláš')",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T2', 'Knedlíky')")
        Win.Show()
        Win.TabControl1.SelectedTab = Win.TabControl1.TabPages("FTabMenu")
        Win.TabControl1.SelectedTab = Win.TabControl1.TabPages("FTabRecipes")
        ' Shown, the grid keeps its set-up: the hidden ID, the mark, the name; marked rows give their IDs.
        Assert.Equal("ID False|MARK True|" & elbeVio.Functions.Lng("MAI00104") & " True", String.Join("|", Win.FGrid.Columns.Cast(Of DataGridViewColumn).Take(3).Select(Function(c) If(c.HeaderText = "", c.Name, c.HeaderText) & " " & c.Visible)))
        ' The current cell (and its edit box) is not on the hidden ID.
        Assert.Equal(2, Win.FGrid.CurrentCellAddress.X)
        Mark(Win.FGrid, "T1", "T2")
        Assert.Equal({"T1", "T2"}, elbeVio.Functions.GetSelectGridRow(Win.FGrid).Select(Function(s) Trim(s)))
    End Sub

    <Fact>
    Public Sub AddToMenuAppendsTheMarkedRecipeToAnExistingMenu()
        StartMainWindow()
        Exec("INSERT INTO RECIPE (RID, RNAME) VALUES ('T1', 'Guláš')",
             "INSERT INTO RECIPE (RID, RNAME) VALUES ('T2', 'Knedlíky')",
             "INSERT INTO DININGMENU (RID, RNAME) VALUES ('M1', 'Oběd')",
             "INSERT INTO DININGMENUROWS (RID, RPARENT_ID, RLIST, RRECIPE_ID) VALUES ('D1', 'M1', 1, 'T1')")
        ShowAllRecipes()
        Mark(Win.FGrid, "T2")
        TestEnv.DialogActions("FAddNewEditMenu") = Sub(f)
                                                       Dim mForm As elbeVio.FAddNewEditMenu = CType(f, elbeVio.FAddNewEditMenu)
                                                       ' Mono raises no Activated for a dialog (README): raised here as Windows does on showing it.
                                                       GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mForm, {EventArgs.Empty})
                                                       mForm.RadioButton2.Checked = True
                                                       mForm.FGrid2.CurrentCell = mForm.FGrid2.Item(1, 0)
                                                       mForm.FBOK.PerformClick()
                                                   End Sub
        Dim mLoaded As String = ""
        TestEnv.DialogActions("FEditMenu") = Sub(f)
                                                 Dim mForm As elbeVio.FEditMenu = CType(f, elbeVio.FEditMenu)
                                                 For Each mRow As DataGridViewRow In mForm.FGrid.Rows
                                                     mLoaded &= mRow.Cells(2).Value & ";"
                                                 Next
                                                 mForm.FBOK.PerformClick()
                                             End Sub
        Win.ToolStripButton25.PerformClick()
        ' The editor shows the stored row and the marked recipe after it; saving keeps both, once.
        Assert.Equal("Guláš;Knedlíky;", mLoaded)
        Assert.Equal("T1,T2", TestEnv.Sql("SELECT LIST(RRECIPE_ID, ',') FROM (SELECT RRECIPE_ID FROM DININGMENUROWS WHERE RPARENT_ID = 'M1' ORDER BY RLIST)"))
        ' The menu had no category: it is linked to the menu categories' default (2, "Ostatní
        ' menu"), not to the recipe categories' one (18).
        Assert.Equal("2", TestEnv.Sql("SELECT LIST(RCATEGORY_ID) FROM CATEGORIESMENULINK WHERE ITEM_ID = 'M1'"))
    End Sub

    <Fact>
    Public Sub WindowOpensWhereItWasClosed()
        StartMainWindow()
        Win.Location = New Point(123, 45)
        ' Closing stores the place; the next window is a new default instance whose Load reads it.
        Win.Close()
        StartMainWindow()
        Assert.Equal(New Point(123, 45), Win.Location)
    End Sub

    <Fact>
    Public Sub RecipePreviewShowsItsMainAndProcedurePicturesScaled()
        StartMainWindow()
        Dim mPictures As String = TestEnv.Native(elbeVio.Main.App.PicturesPath)
        SaveJpg(Path.Combine(mPictures, "Main", "p1.jpg"), 800, 600)
        SaveJpg(Path.Combine(mPictures, "Procedure", "k1.jpg"), 700, 400)
        Exec("INSERT INTO RECIPE (RID, RNAME, RPICTURE, RPROCEDURE) VALUES ('P1', 'Palačinky', 'p1.jpg', '<?xml version=""1.0"" encoding=""windows-1250""?><RP><P><T>Umíchat</T><I>k1.jpg</I></P><P><T>Smažit</T><I></I></P></RP>')")
        ' Loading the grid shows the preview of its current recipe.
        ShowAllRecipes()
        Dim mHtml As String = elbeVio.Main.PreviewHtml(1)
        Assert.Contains("/Main/p1.jpg"" width=""200"" height=""150""", mHtml)
        Assert.Contains("k1.jpg"" align=""right"" width=""100"" height=""57""", mHtml)
        Assert.Empty(Directory.GetFiles(TestEnv.Native(elbeVio.Main.App.PathApplicationData), "*_errorlog.log"))
    End Sub

    <Fact>
    Public Sub FullViewRebuildsItsPageForTheTextSizeAndThePortions()
        StartMainWindow()
        AddPortionRecipe()
        ShowAllRecipes()
        Dim mSize As Integer = elbeVio.Main.App.TemplateMasterSize
        Dim mPages As New List(Of String)
        OnDialog("FView", Sub(f)
                              Dim mView As elbeVio.FView = CType(f, elbeVio.FView)
                              mPages.Add(elbeVio.Main.PreviewHtml(2))
                              mView.ToolStripButton1.PerformClick()
                              mPages.Add(elbeVio.Main.PreviewHtml(2))
                              mView.ToolStripButton2.PerformClick()
                              mPages.Add(elbeVio.Main.PreviewHtml(2))
                              OnDialog("FConvertRecipe", Sub(c)
                                                             CType(c, elbeVio.FConvertRecipe).FTBodyCount.Value = 8
                                                             CType(c, elbeVio.FConvertRecipe).OK_Button.PerformClick()
                                                         End Sub)
                              mView.ToolStripButton3.PerformClick()
                              mPages.Add(elbeVio.Main.PreviewHtml(2))
                          End Sub)
        Win.ToolStripButton1.PerformClick()
        Assert.Equal(4, mPages.Count)
        Assert.Contains("size=""" & mSize & """", mPages(0))
        Assert.Contains("mouka 250 ", mPages(0))
        Assert.Contains("size=""" & (mSize + 1) & """", mPages(1))
        Assert.Contains("size=""" & mSize & """", mPages(2))
        Assert.Contains("mouka 500 ", mPages(3))
    End Sub

    <Fact>
    Public Sub UnitCalculatorOpensFromTheRecipeToolbarAndTheFullViewAndConverts()
        StartMainWindow()
        AddPortionRecipe()
        ShowAllRecipes()
        Dim mResults As New List(Of String)
        Dim mConvert As Action(Of Form) = Sub(f)
                                              Dim mUnit As elbeVio.FConvertUnit = CType(f, elbeVio.FConvertUnit)
                                              mUnit.FTQuantity.Text = "250"
                                              mUnit.FTUnit.Text = "g"
                                              mUnit.FTUnit_Event.Text = "kg"
                                              mResults.Add(mUnit.FTQuantity_Event.Text)
                                          End Sub
        OnDialog("FConvertUnit", mConvert)
        Win.ToolStripButton23.PerformClick()
        OnDialog("FView", Sub(f)
                              OnDialog("FConvertUnit", mConvert)
                              CType(f, elbeVio.FView).ToolStripButton4.PerformClick()
                          End Sub)
        Win.ToolStripButton1.PerformClick()
        Assert.Equal(2, mResults.Count)
        Assert.All(mResults, Sub(r) Assert.Equal(0.25, CDbl(r)))
    End Sub

    <Fact>
    Public Sub RecipeCapturedFromATextFileOpensInTheEditor()
        StartMainWindow()
        Dim mFile As String = Path.Combine(TestEnv.NewDataFolder(), "recept.txt")
        File.WriteAllText(mFile, "Bramboraky" & vbCrLf & "250 g mouka" & vbCrLf & "2 ks vejce" & vbCrLf & "Vse smichat a smazit.")
        Win.TabControl1.SelectedTab = Win.TabControl1.TabPages("FTabWww")
        ' A .txt file that cannot be read gives a message.
        Win.mNavigateDocument(mFile & ".chybi.txt")
        Assert.StartsWith(elbeVio.Functions.Lng("ERR00041"), TestEnv.Messages.Single())
        TestEnv.Messages.Clear()
        ' The address box with a .txt file loads it into the text box; each button takes the selection.
        Win.mNavigateDocument(mFile)
        Dim mCapture = Sub(mFrom As String, mTo As String, mButton As Button)
                           Dim mStart As Integer = Win.RTFBox.Text.IndexOf(mFrom)
                           Win.RTFBox.Select(mStart, Win.RTFBox.Text.IndexOf(mTo) + mTo.Length - mStart)
                           mButton.PerformClick()
                       End Sub
        mCapture("Bramboraky", "Bramboraky", Win.Button2)
        mCapture("250 g", "vejce", Win.Button3)
        mCapture("Vse", "smazit.", Win.Button4)
        Assert.Empty(TestEnv.Messages)
        Assert.True(Win.FBOK.Enabled)

        Dim mSeen As String = ""
        OnDialog("FEditRecipe", Sub(f)
                                    Dim mEditor As elbeVio.FEditRecipe = CType(f, elbeVio.FEditRecipe)
                                    mSeen = mEditor.FTName.Text & "|" & String.Join(",", mEditor.FGridIngredients.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(5).Value))) &
                                            "|" & CStr(mEditor.FGridProcedures.Item(0, 0).Value)
                                End Sub)
        Win.FBOK.PerformClick()
        Assert.Equal("Bramboraky|mouka,vejce,|Vse smichat a smazit.", mSeen)
    End Sub

End Class
