Imports System.IO
Imports System.Reflection
Imports elbeVio

''' <summary>
''' The small screens, each opened through the handler or function of the program that shows it.
''' </summary>
Public Class FormsTests

    Private ReadOnly Property Forms As elbeVio.My.MyProject.MyForms
        Get
            Return elbeVio.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs a handler of a form that is not shown (PerformClick needs a visible button).</summary>
    Private Sub RunHandler(mForm As Form, mName As String)
        mForm.GetType().GetMethod(mName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mForm, {mForm, EventArgs.Empty})
    End Sub

    Private Sub AddRecipes(ParamArray mIDs() As String)
        For Each mID As String In mIDs
            Assert.Equal("OK", ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO RECIPE (RID, RNAME, RISERRORRECIPE) VALUES ('" & mID & "', 'Recept " & mID & "', 0)"))
        Next
    End Sub

    <Fact>
    Public Sub DeletingManyRecipesShowsTheProgressWindow()
        TestEnv.StartProgram()
        ReDim Main.SelectedIds(11)
        For mI As Integer = 0 To 11
            Main.SelectedIds(mI) = "d" & mI
            AddRecipes("d" & mI)
        Next
        Dim mShown As Boolean = False
        Dim mHandler As EventHandler = Sub() If Forms.FInfo.Visible Then mShown = True
        AddHandler Forms.FInfo.VisibleChanged, mHandler
        TestEnv.DialogActions("FDeleteRecipe") = Sub(f)
                                                      CType(f, FDeleteRecipe).RadioButton2.Checked = True
                                                      CType(f, FDeleteRecipe).OK_Button.PerformClick()
                                                  End Sub
        Forms.FDeleteRecipe.ShowDialog()
        RemoveHandler Forms.FInfo.VisibleChanged, mHandler

        Assert.True(mShown)
        Assert.False(Forms.FInfo.Visible)
        Assert.Equal(Functions.Lng("DEL00006"), Forms.FInfo.FInfoText.Text)
        Assert.Equal(11, Forms.FInfo.FProgress.Value)
        Assert.Equal("0", TestEnv.Sql("SELECT COUNT(*) FROM RECIPE"))
    End Sub

    <Fact>
    Public Sub NewMenuIsSavedWithPickedRecipesAndReopensWithItsRows()
        TestEnv.StartProgram()
        AddRecipes("r1", "r2", "r3")
        ' New menu (toolbar "new menu"): name, two recipes from the picker, OK.
        TestEnv.DialogActions("FEditMenu") = Sub(f)
                                                  Dim mForm As FEditMenu = CType(f, FEditMenu)
                                                  mForm.FTName.Text = "Nedelni obed"
                                                  TestEnv.DialogActions("FAddRecipe") = Sub(p)
                                                                                             CType(p, FAddRecipe).AddRemoveRecipe("r2", True)
                                                                                             CType(p, FAddRecipe).AddRemoveRecipe("r1", True)
                                                                                             CType(p, FAddRecipe).FBOK.PerformClick()
                                                                                         End Sub
                                                  mForm.Button4.PerformClick()
                                                  mForm.FBOK.PerformClick()
                                              End Sub
        xGlobal.mNewMenu()
        Assert.Equal(DialogResult.OK, Forms.FEditMenu.DialogResult)
        Dim mMenuID As String = TestEnv.Sql("SELECT RID FROM DININGMENU WHERE RNAME = 'Nedelni obed'")
        Assert.NotEqual("", mMenuID)
        Assert.Equal("r2", TestEnv.Sql("SELECT RRECIPE_ID FROM DININGMENUROWS WHERE RLIST = 1 AND RPARENT_ID = '" & mMenuID & "'"))
        Assert.Equal("r1", TestEnv.Sql("SELECT RRECIPE_ID FROM DININGMENUROWS WHERE RLIST = 2 AND RPARENT_ID = '" & mMenuID & "'"))

        ' Adding a recipe to that menu (FAddNewEditMenu, existing menu): the editor loads the stored
        ' rows, appends the new recipe, and saving keeps the stored rows instead of doubling them.
        Dim mLoaded As String = ""
        TestEnv.DialogActions("FAddNewEditMenu") = Sub(f)
                                                        Dim mForm As FAddNewEditMenu = CType(f, FAddNewEditMenu)
                                                        mForm.RadioButton2.Checked = True
                                                        mForm.FGrid2.CurrentCell = mForm.FGrid2.Item(1, 0)
                                                        mForm.FBOK.PerformClick()
                                                    End Sub
        TestEnv.DialogActions("FEditMenu") = Sub(f)
                                                  Dim mForm As FEditMenu = CType(f, FEditMenu)
                                                  For Each mRow As DataGridViewRow In mForm.FGrid.Rows
                                                      mLoaded &= mRow.Cells(2).Value & ";"
                                                  Next
                                                  mForm.FBOK.PerformClick()
                                              End Sub
        Forms.FEditMenu.FID.Text = "-"
        Forms.FAddNewEditMenu.ShowDialog()
        Assert.Equal(mMenuID, Forms.FEditMenu.FID.Text)
        Forms.FEditMenu.FSelectRecipesID.Text = "r3"
        Assert.Equal(DialogResult.OK, Forms.FEditMenu.ShowDialog())
        Assert.Equal("Nedelni obed", Forms.FEditMenu.FTName.Text)
        Assert.Equal("Recept r2;Recept r1;Recept r3;", mLoaded)
        Assert.Equal("3", TestEnv.Sql("SELECT COUNT(*) FROM DININGMENUROWS WHERE RPARENT_ID = '" & mMenuID & "'"))
        Assert.Equal("r3", TestEnv.Sql("SELECT RRECIPE_ID FROM DININGMENUROWS WHERE RLIST = 3 AND RPARENT_ID = '" & mMenuID & "'"))
    End Sub

    <Fact>
    Public Sub SubscriptionInfoOpensTheWebFormAtTheVendorPage()
        TestEnv.StartProgram()
        Main.App.OnlineRunning = True
        Dim mTitleVisible As Boolean = True
        TestEnv.DialogActions("FWebForm") = Sub(f)
                                                 mTitleVisible = CType(f, FWebForm).Label_Title.Visible
                                                 f.Close()
                                             End Sub
        RunHandler(Forms.FActivate, "Button6_Click")
        With Forms.FWebForm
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
                                                         .Text_Hmotnost.Value = 70
                                                         .Text_Objem.Value = 500
                                                         .Text_Procenta.Value = 5
                                                         .Text_Doba.Value = 0
                                                         mResults.Add(.Label_Promile.Text & " / " & .Label_Hodiny.Text)
                                                         .Text_PohlaviM.Checked = True
                                                         .Text_Doba.Value = 2
                                                         mResults.Add(.Label_Promile.Text & " / " & .Label_Hodiny.Text)
                                                         .Text_Doba.Value = 6
                                                         mResults.Add(.Label_Promile.Text & " / " & .Label_Hodiny.Text)
                                                         .Close()
                                                     End With
                                                 End Sub
        Forms.FMain.AlkoholTestToolStripMenuItem.PerformClick()
        Assert.Equal({0.47 & " ‰ / " & 4.7 & " h", 0.2 & " ‰ / 2 h", "0 ‰ / 0 h"}, mResults)
    End Sub

    <Fact>
    Public Sub AdditivesListIsReadFromTheFileAndFiltered()
        TestEnv.StartProgram()
        Dim mCounts As New List(Of Integer)
        TestEnv.DialogActions("FEcka") = Sub(f)
                                              With CType(f, FEcka)
                                                  mCounts.Add(.FGrid.Rows.Count)
                                                  .Text_Filter.Text = "TARTRAZIN"
                                                  mCounts.Add(.FGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible And r.Cells(0).Value = "E102"))
                                                  mCounts.Add(.FGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible))
                                                  .Text_Filter.Text = "e12"
                                                  mCounts.Add(.FGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible))
                                                  .Close()
                                              End With
                                          End Sub
        Forms.FMain.SeznamNebezpecnychEcekToolStripMenuItem.PerformClick()
        Assert.Equal({58, 1, 1, 6}, mCounts)
    End Sub

    <Fact>
    Public Sub DonationButtonHandsTheDonationPageToTheBrowser()
        TestEnv.StartProgram()
        ' A stand-in xdg-open (the handler Mono starts for an URL) records the address.
        Dim mDir As String = TestEnv.NewDataFolder()
        Dim mLog As String = Path.Combine(mDir, "url.txt")
        File.WriteAllText(Path.Combine(mDir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & mLog & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(mDir, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", mDir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim mLabel As String = ""
        TestEnv.DialogActions("FDonation") = Sub(f)
                                                  mLabel = CType(f, FDonation).Label1.Text
                                                  CType(f, FDonation).Button_Donate.PerformClick()
                                                  f.Close()
                                              End Sub
        Forms.FDonation.ShowDialog()
        Assert.Equal(Functions.Lng("DON00002"), mLabel)
        For mI As Integer = 1 To 50
            If File.Exists(mLog) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Empty(TestEnv.Messages)
        Assert.Equal(Main.WWWAddressDonation, File.ReadAllText(mLog).Trim())
    End Sub

    <Fact>
    Public Sub AdminWindowOpensFromThePackGenerator()
        TestEnv.StartProgram()
        Dim mTexts As String = ""
        TestEnv.DialogActions("FAdmin") = Sub(f)
                                               mTexts = f.Text & ";" & CType(f, FAdmin).FBLoadRecipePacks.Text
                                               f.Close()
                                           End Sub
        RunHandler(Forms.FGenerateRecipePack, "Button3_Click_1")
        Assert.Equal(Functions.Lng("ADM00001") & ";" & Functions.Lng("ADM00003"), mTexts)
    End Sub

    <Fact>
    Public Sub SavingTheCurrentQueryAsStartTileStoresItsNameQueryAndHiddenFlag()
        TestEnv.StartProgram()
        Main.LastSelect(0) = "SELECT A.RID FROM RECIPE A WHERE A.RRATING > 3"
        TestEnv.DialogActions("FStartItem") = Sub(f)
                                                   With CType(f, FStartItem)
                                                       .FName.Text = "Oblibene"
                                                       .FHidden.Checked = True
                                                       .FBOK.PerformClick()
                                                   End With
                                               End Sub
        RunHandler(Forms.FMain, "Button15_Click")
        Dim mWhere As String = " FROM USERQUERY WHERE RNAME = 'Oblibene'"
        Assert.Equal(Main.LastSelect(0), TestEnv.Sql("SELECT RSELECT" & mWhere))
        Assert.Equal("default.png", TestEnv.Sql("SELECT RPICTURE" & mWhere))
        Assert.Equal("1", TestEnv.Sql("SELECT RHIDDEN" & mWhere))
    End Sub

End Class
