Imports System.Reflection
Imports elbeVio

''' <summary>
''' The small screens, each opened through the handler or function of the program that shows it.
''' </summary>
Public Class FormsTests

    ''' <summary>
    ''' Returns the program's default form instances from My.Forms, so each test reads the same form
    ''' objects that the program's own code opened and filled.
    ''' </summary>
    Private ReadOnly Property Forms As elbeVio.My.MyProject.MyForms
        Get
            Return elbeVio.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs a handler of a form that is not shown (PerformClick needs a visible button).</summary>
    Private Sub RunHandler(mForm As Form, mName As String)
        ' Looks up the private instance method by name and calls it with the form as sender and
        ' EventArgs.Empty. A wrong name makes GetMethod return Nothing, and the Invoke call then
        ' throws, failing the test.
        mForm.GetType().GetMethod(mName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mForm, {mForm, EventArgs.Empty})
    End Sub

    ''' <summary>The dialog action, run on the first timer tick at which mReady holds for the dialog.</summary>
    Private Sub WhenReady(mType As String, mReady As Func(Of Form, Boolean), mAction As Action(Of Form))
        ' Overwrites the single action kept for this dialog type. When the action runs before
        ' mReady holds, it puts the same check back under the same key, so a later call for that
        ' dialog tries again instead of acting on a half-filled form.
        TestEnv.DialogActions(mType) = Sub(f)
                                           If mReady(f) Then mAction(f) Else WhenReady(mType, mReady, mAction)
                                       End Sub
    End Sub

    ''' <summary>
    ''' Runs mAction from a timer of its own, after the dialog action that calls this has returned:
    ''' TestEnv's timer does not tick inside its own tick, so a dialog opened there would get no action.
    ''' </summary>
    Private Sub Later(mAction As Action)
        ' A separate WinForms timer whose handler runs on the UI thread after the current dialog
        ' action has returned.
        Dim mTimer As New Timer With {.Interval = 10}
        AddHandler mTimer.Tick, Sub()
                                    ' Stopped before the action runs. A modal dialog opened by
                                    ' mAction pumps messages and keeps timers ticking, so without
                                    ' this line the action would run a second time.
                                    mTimer.Stop()
                                    mAction()
                                End Sub
        mTimer.Start()
    End Sub

    ''' <summary>
    ''' Inserts one RECIPE row per id, named "Recept " plus the id. The id is pasted into the SQL
    ''' text, so it must not contain a quote. Any result other than "OK" stops the test at that id.
    ''' </summary>
    Private Sub AddRecipes(ParamArray mIDs() As String)
        For Each mID As String In mIDs
            Assert.Equal("OK", ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO RECIPE (RID, RNAME, RISERRORRECIPE) VALUES ('" & mID & "', 'Recept " & mID & "', 0)"))
        Next
    End Sub

    <Fact>
    Public Sub DeletingManyRecipesShowsTheProgressWindow()
        TestEnv.StartProgram()
        ' Twelve slots, indices 0 to 11, become the selection d0 to d11; each id is also inserted
        ' as a recipe so the delete has rows to remove.
        ReDim Main.SelectedIds(11)
        For mI As Integer = 0 To 11
            Main.SelectedIds(mI) = "d" & mI
            AddRecipes("d" & mI)
        Next
        Dim mShown As Boolean = False
        ' The progress window is hidden again by the time ShowDialog returns (see the assertion
        ' below), so its visibility is caught while the delete runs.
        Dim mHandler As EventHandler = Sub() If Forms.FInfo.Visible Then mShown = True
        AddHandler Forms.FInfo.VisibleChanged, mHandler
        TestEnv.DialogActions("FDeleteRecipe") = Sub(f)
                                                      ' Picks the second option and confirms. The
                                                      ' assertions below expect this to delete every
                                                      ' selected recipe and to show FInfo while doing it.
                                                      CType(f, FDeleteRecipe).RadioButton2.Checked = True
                                                      CType(f, FDeleteRecipe).OK_Button.PerformClick()
                                                  End Sub
        Forms.FDeleteRecipe.ShowDialog()
        ' Detached so later VisibleChanged events of the same default FInfo instance no longer
        ' touch this test's flag.
        RemoveHandler Forms.FInfo.VisibleChanged, mHandler

        Assert.True(mShown)
        Assert.False(Forms.FInfo.Visible)
        Assert.Equal(Functions.Lng("DEL00006"), Forms.FInfo.FInfoText.Text)
        ' With twelve recipes, the bar is expected to end at 11, the last index of SelectedIds.
        Assert.Equal(11, Forms.FInfo.FProgress.Value)
        ' A count of zero means the delete removed all twelve rows and nothing else was left in
        ' RECIPE.
        Assert.Equal("0", TestEnv.Sql("SELECT COUNT(*) FROM RECIPE"))
    End Sub

    <Fact>
    Public Sub NewMenuIsSavedWithThePickedCategoryAndRecipesInOrder()
        TestEnv.StartProgram()
        AddRecipes("r1", "r2", "r3")
        ' Index 0 receives the width of the category picker's search box, index 1 that of the
        ' recipe picker's.
        Dim mSearchWidths(1) As Integer
        ' New menu (toolbar "new menu"): name, a menu category and two recipes from the pickers, OK.
        TestEnv.DialogActions("FEditMenu") = Sub(f)
                                                  ' Registers the actions of both pickers first, then
                                                  ' defers the button clicks through Later, because a
                                                  ' dialog opened inside this action would get no
                                                  ' action of its own.
                                                  Dim mForm As FEditMenu = CType(f, FEditMenu)
                                                  mForm.FTName.Text = "Nedelni obed"
                                                  TestEnv.DialogActions("FCategory") = Sub(p)
                                                                                            mSearchWidths(0) = CType(p, FCategory).ToolStripTextBox1.TextBox.Width
                                                                                            ' Find with True searches the whole tree by node
                                                                                            ' key; (0) throws if no node has key "1". The
                                                                                            ' checked node is the category that the last
                                                                                            ' assertion expects in CATEGORIESMENULINK.
                                                                                            CType(p, FCategory).FTreeCategory.Nodes.Find("1", True)(0).Checked = True
                                                                                            CType(p, FCategory).FBOK.PerformClick()
                                                                                        End Sub
                                                  ' The picker lists the recipes on its first timer tick, showing MAI00121 meanwhile.
                                                  WhenReady("FAddRecipe", Function(p) CType(p, FAddRecipe).FGrid2.Rows.Count > 0 AndAlso Not CType(p, FAddRecipe).Label1.Text.StartsWith(Functions.Lng("MAI00121")),
                                                            Sub(p)
                                                                mSearchWidths(1) = CType(p, FAddRecipe).ToolStripTextBox1.TextBox.Width
                                                                ' The order of adding sets the row order: r2 is
                                                                ' added first and is expected as RLIST 1, then r1 as
                                                                ' RLIST 2. r3 stays in the list but is never picked.
                                                                CType(p, FAddRecipe).AddRemoveRecipe("r2", True)
                                                                CType(p, FAddRecipe).AddRemoveRecipe("r1", True)
                                                                CType(p, FAddRecipe).FBOK.PerformClick()
                                                            End Sub)
                                                  Later(Sub()
                                                            ' Button1 and then Button4 are expected to open the
                                                            ' two pickers registered above, one after the other;
                                                            ' FBOK then saves the menu.
                                                            mForm.Button1.PerformClick()
                                                            mForm.Button4.PerformClick()
                                                            mForm.FBOK.PerformClick()
                                                        End Sub)
                                              End Sub
        Forms.FMain.ToolStripButton6.PerformClick()
        ' Shows that FBOK closed the editor with OK, not that it was cancelled.
        Assert.Equal(DialogResult.OK, Forms.FEditMenu.DialogResult)
        Dim mMenuID As String = TestEnv.Sql("SELECT RID FROM DININGMENU WHERE RNAME = 'Nedelni obed'")
        ' An empty result means no menu with that name was saved.
        Assert.NotEqual("", mMenuID)
        Assert.Equal("r2", TestEnv.Sql("SELECT RRECIPE_ID FROM DININGMENUROWS WHERE RLIST = 1 AND RPARENT_ID = '" & mMenuID & "'"))
        Assert.Equal("r1", TestEnv.Sql("SELECT RRECIPE_ID FROM DININGMENUROWS WHERE RLIST = 2 AND RPARENT_ID = '" & mMenuID & "'"))
        ' Firebird's LIST joins all matching values with commas, so "1" alone also shows that
        ' exactly one category link was stored.
        Assert.Equal("1", TestEnv.Sql("SELECT LIST(RCATEGORY_ID) FROM CATEGORIESMENULINK WHERE ITEM_ID = '" & mMenuID & "'"))
        ' The pickers' toolbar search boxes had their designed width.
        Assert.Equal({300, 300}, mSearchWidths)
    End Sub

    <Fact>
    Public Sub SubscriptionInfoOpensTheWebFormAtTheVendorPage()
        TestEnv.StartProgram()
        ' The program is marked online before the handler runs; the test expects the web form to
        ' open under this setting.
        Main.App.OnlineRunning = True
        ' Starts as True, so the assertion passes only if the dialog action actually ran and read
        ' a hidden title.
        Dim mTitleVisible As Boolean = True
        TestEnv.DialogActions("FWebForm") = Sub(f)
                                                 mTitleVisible = CType(f, FWebForm).Label_Title.Visible
                                                 f.Close()
                                             End Sub
        RunHandler(Forms.FActivate, "Button6_Click")
        With Forms.FWebForm
            ' The caption is read from the default instance after the dialog has closed.
            Assert.Equal(Functions.Lng("WEB00001"), .Text)
            Assert.False(mTitleVisible)
        End With
    End Sub

    <Fact>
    Public Sub AlcoholTestComputesPerMilleAndHours()
        TestEnv.StartProgram()
        Dim mResults As New List(Of String)
        TestEnv.DialogActions("FAlcoholTest") = Sub(f)
                                                     With CType(f, FAlcoholTest)
                                                         ' 500 ml of 5 % beer is 19.7 g of alcohol.
                                                         .Text_PohlaviZ.Checked = True
                                                         ' Each assignment is expected to update both labels
                                                         ' at once, so they are read right after the last
                                                         ' change.
                                                         .Text_Hmotnost.Value = 70
                                                         .Text_Objem.Value = 500
                                                         .Text_Procenta.Value = 5
                                                         .Text_Doba.Value = 0
                                                         ' 0.47 ‰ at 0 h clearing in 4.7 h is a fall of 0.1 ‰
                                                         ' per hour.
                                                         mResults.Add(.Label_Promile.Text & " / " & .Label_Hodiny.Text)
                                                         .Text_PohlaviM.Checked = True
                                                         .Text_Doba.Value = 2
                                                         ' For a man after 2 h, the expected 0.2 ‰ takes 2
                                                         ' more hours at the same rate.
                                                         mResults.Add(.Label_Promile.Text & " / " & .Label_Hodiny.Text)
                                                         .Text_Doba.Value = 6
                                                         ' After 6 h, both values are expected to stop at
                                                         ' zero rather than go negative.
                                                         mResults.Add(.Label_Promile.Text & " / " & .Label_Hodiny.Text)
                                                         .Close()
                                                     End With
                                                 End Sub
        Forms.FMain.AlkoholTestToolStripMenuItem.PerformClick()
        ' Joining a Double with & uses the current culture's decimal separator (0,47 under cs-CZ),
        ' the same way the form's labels are expected to format it.
        Assert.Equal({0.47 & " ‰ / " & 4.7 & " h", 0.2 & " ‰ / 2 h", "0 ‰ / 0 h"}, mResults)
    End Sub

    <Fact>
    Public Sub AdditivesListIsReadFromTheFileAndFiltered()
        TestEnv.StartProgram()
        Dim mCounts As New List(Of Integer)
        TestEnv.DialogActions("FEcka") = Sub(f)
                                              With CType(f, FEcka)
                                                  ' 58 rows are expected in total: every entry read
                                                  ' from the file, before any filter.
                                                  mCounts.Add(.FGrid.Rows.Count)
                                                  .Text_Filter.Text = "TARTRAZIN"
                                                  mCounts.Add(.FGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible And r.Cells(0).Value = "E102"))
                                                  ' One visible row in all, and it is E102, so
                                                  ' TARTRAZIN matches only that entry.
                                                  mCounts.Add(.FGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible))
                                                  .Text_Filter.Text = "e12"
                                                  ' Six rows visible under "e12", more than the single
                                                  ' row left by TARTRAZIN. So a new filter replaces
                                                  ' the previous one rather than narrowing it.
                                                  mCounts.Add(.FGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible))
                                                  .Close()
                                              End With
                                          End Sub
        Forms.FMain.SeznamNebezpecnychEcekToolStripMenuItem.PerformClick()
        Assert.Equal({58, 1, 1, 6}, mCounts)
    End Sub

    <Fact>
    Public Sub DonationWindowShowsItsText()
        ' The donate button hands the page to OpenUrl (the system browser), which a test cannot
        ' watch; the window is checked for its texts only.
        TestEnv.StartProgram()
        Dim mTexts As String = ""
        TestEnv.DialogActions("FDonation") = Sub(f)
                                                  ' Title, label and button texts are joined with ";"
                                                  ' so one assertion checks all three in order.
                                                  mTexts = f.Text & ";" & CType(f, FDonation).Label1.Text & ";" & CType(f, FDonation).Button_Donate.Text
                                                  f.Close()
                                              End Sub
        Forms.FDonation.ShowDialog()
        Assert.Equal(Functions.Lng("DON00001") & ";" & Functions.Lng("DON00002") & ";" & Functions.Lng("DON00003"), mTexts)
    End Sub

    <Fact>
    Public Sub AdminWindowOpensFromThePackGenerator()
        TestEnv.StartProgram()
        Dim mTexts As String = ""
        TestEnv.DialogActions("FAdmin") = Sub(f)
                                               mTexts = f.Text & ";" & CType(f, FAdmin).FBLoadRecipePacks.Text
                                               f.Close()
                                           End Sub
        ' The pack generator's handler is expected to open FAdmin as a dialog, which lets the
        ' registered action read and close it.
        RunHandler(Forms.FGenerateRecipePack, "Button3_Click_1")
        Assert.Equal(Functions.Lng("ADM00001") & ";" & Functions.Lng("ADM00003"), mTexts)
    End Sub

    <Fact>
    Public Sub SavingTheCurrentQueryAsStartTileStoresItsNameQueryAndHiddenFlag()
        TestEnv.StartProgram()
        ' The query that the handler saves as the tile; the assertion compares RSELECT against
        ' this same value.
        Main.LastSelect(0) = "SELECT A.RID FROM RECIPE A WHERE A.RRATING > 3"
        TestEnv.DialogActions("FStartItem") = Sub(f)
                                                   With CType(f, FStartItem)
                                                       .FName.Text = "Oblibene"
                                                       .FHidden.Checked = True
                                                       .FBOK.PerformClick()
                                                   End With
                                               End Sub
        RunHandler(Forms.FMain, "Button15_Click")
        ' The tile's name selects its single row in all three queries.
        Dim mWhere As String = " FROM USERQUERY WHERE RNAME = 'Oblibene'"
        Assert.Equal(Main.LastSelect(0), TestEnv.Sql("SELECT RSELECT" & mWhere))
        ' No picture is chosen in the dialog, so the tile gets default.png.
        Assert.Equal("default.png", TestEnv.Sql("SELECT RPICTURE" & mWhere))
        ' The checked Hidden box is stored as 1.
        Assert.Equal("1", TestEnv.Sql("SELECT RHIDDEN" & mWhere))
    End Sub

End Class
