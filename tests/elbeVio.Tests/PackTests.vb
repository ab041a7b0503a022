Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The stand-in for the vendor's servers (stubs/PackServer) on a free port, serving a new packs folder;
''' the program's web requests go to it as their proxy.
''' </summary>
Public Class PackServerFixture
    Implements IDisposable

    Public ReadOnly Packs As String = TestEnv.NewDataFolder()
    Private ReadOnly mServer As Process
    ''' <summary>
    ''' Captured when the fixture is created, before the constructor swaps in the server as proxy,
    ''' so Dispose can put back whatever proxy the process had before.
    ''' </summary>
    Private ReadOnly mOldProxy As IWebProxy = WebRequest.DefaultWebProxy

    ''' <summary>
    ''' Picks a free port, starts the server on it, waits until it accepts connections and only then
    ''' routes web requests through it, so no request can reach a port that is not listening yet.
    ''' </summary>
    Public Sub New()
        ' Port 0 lets the operating system choose a free loopback port. The listener is stopped
        ' again at once so that the server process can bind that same port.
        Dim mFree As New TcpListener(IPAddress.Loopback, 0)
        mFree.Start()
        Dim mPort As Integer = CType(mFree.LocalEndpoint, IPEndPoint).Port
        mFree.Stop()
        ' The server executable is found relative to the test binaries, five folders up and then
        ' into its own Release output. The assert fails at once, naming that path, when it has not
        ' been built.
        Dim mExe As String = Path.GetFullPath(Path.Combine(TestEnv.BinDir, "../../../../../stubs/PackServer/bin/Release/net48/PackServer.exe"))
        Assert.True(File.Exists(mExe), "stubs/PackServer is not built: " & mExe)
        ' The server runs under mono with the port and the packs folder as arguments. Its standard
        ' output is redirected and read asynchronously from the next line on, so the output buffer
        ' cannot fill up and stall the server.
        mServer = Process.Start(New ProcessStartInfo("mono", """" & mExe & """ " & mPort & " --packs """ & Packs & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        mServer.BeginOutputReadLine()
        ' Polls up to 100 times, 100 ms apart (about ten seconds), until a plain TCP connection
        ' succeeds. The first connection that opens and closes ends the wait.
        For i As Integer = 1 To 100
            Try
                Using mClient As New TcpClient("127.0.0.1", mPort)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' From here on, every WebRequest that uses the default proxy goes to this server whatever
        ' host it names. That is how the program's requests are answered from the packs folder.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & mPort)
    End Sub

    ''' <summary>Writes server.ini ("price=...", "version=...", "date=...").</summary>
    Public Sub Settings(ParamArray mLines() As String)
        ' Rewrites server.ini as a whole, one argument per line, so the lines of an earlier call
        ' do not survive.
        File.WriteAllLines(Path.Combine(Packs, "server.ini"), mLines)
    End Sub

    ''' <summary>
    ''' The proxy is restored first. The server is then killed and awaited before its handle is
    ''' disposed, so the process has ended by the time the next class fixture starts.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        WebRequest.DefaultWebProxy = mOldProxy
        mServer.Kill()
        mServer.WaitForExit()
        mServer.Dispose()
    End Sub
End Class

''' <summary>
''' xUnit shares one PackServerFixture, and so one server and one packs folder, across all tests of
''' this class. The constructor below still runs once per test.
''' </summary>
Public Class PackTests
    Implements IClassFixture(Of PackServerFixture)

    Private ReadOnly Server As PackServerFixture

    ''' <summary>
    ''' Every test starts from an empty packs folder and the default server.ini. Packs served by an
    ''' earlier test therefore never show up in a later one, and ServePack's File.Copy finds no file
    ''' already in place.
    ''' </summary>
    Public Sub New(mServer As PackServerFixture)
        Server = mServer
        For Each mFile As String In Directory.GetFiles(Server.Packs)
            File.Delete(mFile)
        Next
        ' The default settings: the yearly price in CZK and EUR (490 and 19, as the price page
        ' test reads them back) and a version with its download address. A test that needs a date
        ' or another version calls Settings again, which replaces both lines.
        Server.Settings("price=490|19", "version=1.0.0|http://www.recipe-app.example/download")
    End Sub

    ''' <summary>A recipe with an ingredient and a category, and a nutrition row (a pack takes both).</summary>
    Private Shared Sub AddRecipe(mID As String, mName As String)
        ' All rows share the ID. The ingredient gets mID & "-1" and the category link points at
        ' category 2. The NUTRITION row is named like the ingredient's caption, brambory with
        ' energy 80, which the pack and import tests look for.
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO RECIPE (RID, RNAME, RBODYCOUNT, RPROCEDURE) VALUES ('" & mID & "', '" & mName & "', 4, 'Uvařit.')")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO INGREDIENTS (RID, RRECIPE_ID, RLIST, RCAPTION, RQUANTITY, RUNIT) VALUES ('" & mID & "-1', '" & mID & "', 1, 'brambory', 1, 'kg')")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO CATEGORIESLINK (RCATEGORY_ID, ITEM_ID) VALUES (2, '" & mID & "')")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO NUTRITION (RNAME, RENERGY) VALUES ('brambory', 80)")
    End Sub

    ''' <summary>
    ''' The admin's pack generation (FGenerateRecipePack) from a database of its own; returns the .ecf it wrote.
    ''' </summary>
    Private Shared Function MakePack(mName As String, mRecipe As String) As String
        ' A fresh program start gives the pack a database of its own, so the .ecf holds only the
        ' recipe added here, with category 2 and its nutrition row.
        TestEnv.StartProgram()
        AddRecipe("A" & mName, mRecipe)
        ' With an empty FTP address the export itself still runs and writes the .ecf. Only the
        ' step after it throws, and the UriFormatException that Assert.Throws expects below is
        ' that throw.
        elbeVio.Functions.SetRegistryValue("FTPAddress", "")
        ' The admin flag is set only around the form and reset in Finally. A failing assert
        ' therefore cannot leave later tests in this process running as admin.
        elbeVio.Main.App.EKAdmin = True
        Try
            Using mForm As New elbeVio.FGenerateRecipePack
                ' No FTP account is set up here: the upload that follows the export fails.
                Assert.Throws(Of UriFormatException)(Sub() mForm.GeneratePack(mName, "Polévky", True))
            End Using
        Finally
            elbeVio.Main.App.EKAdmin = False
        End Try
        ' The returned path points at SendRecipes\<name>.ecf, as the generation wrote it, mapped
        ' through TestEnv.Native like the other program paths before File calls.
        Return TestEnv.Native(elbeVio.Main.App.PathApplicationData & "\SendRecipes\" & mName & ".ecf")
    End Function

    ''' <summary>
    ''' Serves &lt;name&gt;.ecf with the sidecar &lt;name&gt;.txt next to it. Without mFile the .ecf
    ''' holds just the text "EC", which is enough for tests that only list packs. Judging from the
    ''' check test, the sidecar's first field is the caption shown in grid column 6 and its second
    ''' field is the recipe count in column 3, for example "Polévky|12|3|1" gives "Polévky" and 12.
    ''' </summary>
    Private Sub ServePack(mName As String, mSidecar As String, Optional mFile As String = "")
        If mFile = "" Then
            File.WriteAllText(Path.Combine(Server.Packs, mName & ".ecf"), "EC")
        Else
            ' File.Copy does not overwrite, so each pack name can be served once per test. The
            ' per-test cleanup keeps that possible.
            File.Copy(mFile, Path.Combine(Server.Packs, mName & ".ecf"))
        End If
        File.WriteAllText(Path.Combine(Server.Packs, mName & ".txt"), mSidecar)
    End Sub

    ''' <summary>A paid recipe update for the months mFrom to mTo (yyyyMM).</summary>
    Private Shared Sub AddActivation(mFrom As String, mTo As String)
        ' The periods are inserted unquoted as yyyyMM numbers. The row is never blocked and is
        ' valid, so a period that covers the program's month counts as paid.
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO ACTIVATION (RPERIODFROM, RPERIODTO, RISBLOCKED, RACTIVATIONCODE, RVALID) VALUES (" & mFrom & ", " & mTo & ", 0, 'TEST', 1)")
    End Sub

    ''' <summary>
    ''' Opens the import wizard from the main window's menu (Aktualizace receptů). Whenever the wizard shows tab
    ''' mTabs(i) with its worker idle, mSteps(i) runs on it; after the last step the wizard is closed.
    ''' </summary>
    Private Shared Sub RunWizard(mTabs() As Integer, ParamArray mSteps() As Action(Of elbeVio.FImportPackageRecipes))
        ' State shared by every call of the action. mStep indexes both mTabs and mSteps, and mEnd
        ' is a fixed 60-second deadline for the whole wizard run.
        Dim mError As Exception = Nothing
        Dim mStep As Integer = 0
        Dim mEnd As Date = Now.AddSeconds(60)
        ' Declared first and assigned afterwards, so the lambda can register itself again under
        ' its own name.
        Dim mAction As Action(Of Form) = Nothing
        ' Each call either runs the step for the expected tab, if that tab is shown and the worker
        ' is idle, or does nothing until the deadline passes. While steps remain it registers
        ' itself again, so it is called again on the wizard's next turn.
        mAction = Sub(f)
                      Dim mWizard = CType(f, elbeVio.FImportPackageRecipes)
                      Try
                          If mWizard.TabControl1.SelectedIndex = mTabs(mStep) AndAlso Not mWizard.fWorkerForm.IsBusy Then
                              mSteps(mStep)(mWizard)
                              mStep += 1
                          ElseIf Now > mEnd Then
                              ' The message names both the tab waited for and the tab actually
                              ' shown, so a wizard stuck on another page is easy to recognise.
                              Throw New TimeoutException("tab " & mTabs(mStep) & " not reached, on tab " & mWizard.TabControl1.SelectedIndex)
                          End If
                      Catch ex As Exception
                          ' Nothing is thrown inside the form's own event handling. The exception
                          ' is kept and thrown again once the menu click has returned.
                          mError = ex
                      End Try
                      ' Closing the wizard after an error or after the last step ends the opening,
                      ' so the menu click returns and control comes back here.
                      If mError Is Nothing And mStep < mTabs.Length Then
                          TestEnv.DialogActions(f.GetType().Name) = mAction
                      Else
                          f.Close()
                      End If
                  End Sub
        ' Dropping the default instance makes the menu create a new wizard, with no state left
        ' over from another test.
        elbeVio.My.MyProject.Forms.FImportPackageRecipes = Nothing
        ' The key is the form's type name, the same key under which the action registers itself
        ' again.
        TestEnv.DialogActions("FImportPackageRecipes") = mAction
        elbeVio.My.MyProject.Forms.FMain.AktualizaceReceptuToolStripMenuItem.PerformClick()
        ' The original exception is kept as the inner exception, so its stack trace still points
        ' at the failing step.
        If mError IsNot Nothing Then Throw New Exception("wizard: " & mError.Message, mError)
    End Sub

    <Fact>
    Public Sub PackCheckListsTheServedPacksAndMarksTheNewOnes()
        ServePack("Dezerty", "Dezerty|5|0|0")
        ServePack("Polevky", "Polévky|12|3|1")
        TestEnv.StartProgram()
        ' Dezerty.ecf is recorded as already downloaded, which makes Polevky the only new pack.
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO DOWNLOADEDPACKS (RNAME, RDATE) VALUES ('Dezerty.ecf', '01.01.2030')")
        Dim mPacks As Integer, mRecipes As Integer
        Using mWizard As New elbeVio.FImportPackageRecipes
            ' Only the new pack is counted: one pack, with the 12 recipes of its sidecar. Both
            ' packs are still listed, Dezerty in row 0 with columns 1 and 7 False, and Polevky in
            ' row 1 with both True, its caption "Polévky" and the count 12.
            Assert.True(elbeVio.Functions.mCheckPackRecipes(mPacks, mRecipes, mWizard.GridList, True))
            Assert.Equal(1, mPacks)
            Assert.Equal(12, mRecipes)
            Dim mGrid As DataGridView = mWizard.GridList
            Assert.Equal(2, mGrid.RowCount)
            Assert.Equal({"Dezerty.ecf", "False", "False"}, {CStr(mGrid.Item(2, 0).Value), CStr(mGrid.Item(1, 0).Value), CStr(mGrid.Item(7, 0).Value)})
            Assert.Equal({"Polevky.ecf", "True", "True", "Polévky", "12"}, {CStr(mGrid.Item(2, 1).Value), CStr(mGrid.Item(1, 1).Value), CStr(mGrid.Item(7, 1).Value), CStr(mGrid.Item(6, 1).Value), CStr(mGrid.Item(3, 1).Value)})
        End Using
    End Sub

    <Fact>
    Public Sub GeneratedPackImportsIntoAnotherDatabase()
        ' The pack is generated in one database and then imported into a second, fresh one started
        ' just after.
        Dim mPack As String = MakePack("20310315", "Bramboračka")
        Assert.True(File.Exists(mPack))
        TestEnv.StartProgram()
        Dim mNew As String = TestEnv.Native(elbeVio.Main.App.PathApplicationData & "\NewRecipes\20310315.ecf")
        File.Copy(mPack, mNew)
        ' c(16) declares 17 elements, indexes 0 to 16, one for each counter that eImportPackage
        ' takes by reference. The asserts read c(1) as imported recipes and c(8) as duplicates.
        Dim c(16) As Integer
        elbeVio.Functions.eImportPackage(c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7), c(8), c(9), c(10), c(11), c(12), c(13), c(14), c(15), c(16))
        Assert.Equal({1, 0, 0}, {c(1), c(3), c(6)})
        Assert.Equal("Bramboračka", TestEnv.Sql("SELECT RNAME FROM RECIPE"))
        Assert.Equal("brambory", TestEnv.Sql("SELECT RCAPTION FROM INGREDIENTS"))
        Assert.Equal("20310315.ecf", TestEnv.Sql("SELECT RNAME FROM DOWNLOADEDPACKS"))
        ' An imported pack is removed from NewRecipes, and its name is recorded in
        ' DOWNLOADEDPACKS.
        Assert.False(File.Exists(mNew))
        ' The same pack once more is a duplicate: removed, nothing imported.
        File.Copy(mPack, mNew)
        elbeVio.Functions.eImportPackage(c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7), c(8), c(9), c(10), c(11), c(12), c(13), c(14), c(15), c(16))
        Assert.Equal({0, 1}, {c(1), c(8)})
        ' The duplicate run leaves the single Bramboračka recipe as it was.
        Assert.Equal("1", TestEnv.Sql("SELECT count(*) FROM RECIPE"))
        Assert.False(File.Exists(mNew))
    End Sub

    ''' <summary>
    ''' A pack a user's program sent, dropped into another user's NewRecipes folder, imports each recipe with
    ''' its own categories, the menu with all its rows and the nutrition links.
    ''' </summary>
    <Fact>
    Public Sub SentPackImportsWithItsCategoriesMenuRowsAndNutritionLinks()
        TestEnv.StartProgram()
        AddRecipe("U1", "Bramboračka")
        AddRecipe("U2", "Kulajda")
        ' U2 is moved to category 3, so the import must bring each recipe's own category rather
        ' than one shared by the pack.
        ixteNia.Firebird.ExecuteSQLStmt("UPDATE CATEGORIESLINK SET RCATEGORY_ID = 3 WHERE ITEM_ID = 'U2'")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO NUTRITIONLINK (NUTRITION_NAME, INGREDIENTS_CAPTION, RSTATUS) VALUES ('brambory', 'brambory', 1)")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO DININGMENU (RID, RNAME, RSENDING) VALUES ('M1', 'Oběd', 0)")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO DININGMENUROWS (RID, RPARENT_ID, RLIST, RRECIPE_ID) VALUES ('M1-1', 'M1', 1, 'U1')")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO DININGMENUROWS (RID, RPARENT_ID, RLIST, RRECIPE_ID) VALUES ('M1-2', 'M1', 2, 'U2')")
        ' The export returns the text "True" on success. Single() below fails unless exactly one
        ' .ecf was written.
        Assert.Equal("True", elbeVio.Functions.eExportECF_New(elbeVio.Main.App.PathApplicationData & "\SendRecipes"))
        Dim mSent As String = Directory.GetFiles(TestEnv.Native(elbeVio.Main.App.PathApplicationData & "\SendRecipes"), "*.ecf").Single()
        ' A second start gives the receiving side an empty database of its own.
        TestEnv.StartProgram()
        File.Copy(mSent, TestEnv.Native(elbeVio.Main.App.PathApplicationData & "\NewRecipes\" & Path.GetFileName(mSent)))
        Dim c(16) As Integer
        elbeVio.Functions.eImportPackage(c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7), c(8), c(9), c(10), c(11), c(12), c(13), c(14), c(15), c(16))
        Assert.Equal("2", TestEnv.Sql("SELECT count(*) FROM RECIPE"))
        Assert.Equal("3", TestEnv.Sql("SELECT LIST(RCATEGORY_ID) FROM CATEGORIESLINK WHERE ITEM_ID = 'U2'"))
        ' The inner ORDER BY RLIST keeps the menu rows in their order, so "U1,U2" also checks that
        ' order survived the import.
        Assert.Equal("U1,U2", TestEnv.Sql("SELECT LIST(RRECIPE_ID, ',') FROM (SELECT RRECIPE_ID FROM DININGMENUROWS ORDER BY RLIST)"))
        Assert.Equal("brambory", TestEnv.Sql("SELECT NUTRITION_NAME FROM NUTRITIONLINK"))
    End Sub

    ''' <summary>
    ''' A pack a user's program exported (named by the user's ID and the time) and placed in the submitted-packs
    ''' folder of the admin's project folder is imported by Administrace › Načtení zaslaných balíčků. Sent
    ''' again, the recipe waits in the admin tables, with the sender and the nutrition values and link.
    ''' </summary>
    <Fact>
    Public Sub AdminImportsASubmittedPack()
        TestEnv.StartProgram()
        AddRecipe("U1", "Bramboračka")
        ' Marks the nutrition row with status 1 before the export, the same status the
        ' NUTRITIONLINK row below is given.
        ixteNia.Firebird.ExecuteSQLStmt("UPDATE NUTRITION SET RSTATUS = 1")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO NUTRITIONLINK (NUTRITION_NAME, INGREDIENTS_CAPTION, RSTATUS) VALUES ('brambory', 'brambory', 1)")
        Assert.Equal("True", elbeVio.Functions.eExportECF_New(elbeVio.Main.App.PathApplicationData & "\SendRecipes"))
        Dim mSent As String = Directory.GetFiles(TestEnv.Native(elbeVio.Main.App.PathApplicationData & "\SendRecipes"), "*.ecf").Single()
        ' StartProgram with the admin flag returns the admin's project folder. The pack keeps its
        ' exported file name under _ZaslaneRecepty there.
        Dim mSubmitted As String = Path.Combine(TestEnv.StartProgram(mAdmin:=True), "_ZaslaneRecepty", Path.GetFileName(mSent))
        Directory.CreateDirectory(Path.GetDirectoryName(mSubmitted))
        ' The same pack is submitted and imported twice. The first import brings the recipe
        ' itself, and the second leaves it in the ADMIN_*_EDITS tables, with one row per sending
        ' in the nutrition tables.
        For Each mSending As Integer In {1, 2}
            File.Copy(mSent, mSubmitted)
            Using mAdmin As New elbeVio.FAdmin
                mAdmin.Show()
                mAdmin.FBLoadRecipePacks.PerformClick()
            End Using
            ' The code deletes an imported pack.
            Assert.False(File.Exists(mSubmitted))
        Next
        ' One ADM00004 message for each of the two imports.
        Assert.Equal({elbeVio.Functions.Lng("ADM00004"), elbeVio.Functions.Lng("ADM00004")}, TestEnv.Messages)
        Assert.Equal("Bramboračka", TestEnv.Sql("SELECT RNAME FROM RECIPE"))
        ' The edit row joins its ingredient and its category link: the recipe name, brambory,
        ' category 2 and editor user 1.
        Assert.Equal("Bramboračka|brambory|2|1", TestEnv.Sql("SELECT E.RNAME || '|' || I.RCAPTION || '|' || C.RCATEGORY_ID || '|' || E.REDITORUSER_ID FROM ADMIN_RECIPE_EDITS E JOIN ADMIN_INGREDIENTS_EDITS I ON I.REDITID = E.REDITID JOIN ADMIN_CATEGORIESLINK_EDITS C ON C.REDITID = E.REDITID"))
        ' One sender, found again by the second pack.
        Assert.Equal("1", TestEnv.Sql("SELECT count(*) FROM ADMIN_USERS"))
        Assert.Equal({"brambory|80", "brambory|80"}, ixteNia.Firebird.SelectSQLArray("SELECT RNAME || '|' || RENERGY FROM ADMIN_NUTRITION_EDITS"))
        Assert.Equal({"brambory|1", "brambory|1"}, ixteNia.Firebird.SelectSQLArray("SELECT INGREDIENTS_CAPTION || '|' || REDITORUSER_ID FROM ADMIN_NUTRITIONLINK_EDITS"))
    End Sub

    <Fact>
    Public Sub WizardDownloadsAndImportsTheChosenPackForAPaidUser()
        ' The served .ecf is a real generated pack. Its sidecar announces one recipe under the
        ' caption "Polévky".
        ServePack("20310401", "Polévky|1|0|0", MakePack("20310401", "Kulajda"))
        TestEnv.StartProgram()
        ' A paid period covering exactly the program's current month (OriginalSysDate, yyyyMM).
        AddActivation(elbeVio.Main.App.OriginalSysDate, elbeVio.Main.App.OriginalSysDate)
        ' The pack's nutrition row is known here already and the settings let a pack change it.
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO NUTRITION (RNAME, RENERGY) VALUES ('brambory', 70)")
        ' With this setting the pack's energy 80 replaces the stored 70, which the NUTRITION
        ' assert below checks.
        elbeVio.Main.App.ImportEditNutrition = True
        Dim mSummary As String = ""
        ' On tab 4 the grid must list the one served pack and Next starts the download. On tab 9
        ' the summary labels are read, and RunWizard then closes the wizard.
        RunWizard({4, 9}, Sub(w)
                              Assert.Equal(1, w.GridList.RowCount)
                              w.Next_Button.PerformClick()
                          End Sub,
                  Sub(w) mSummary = String.Join("|", w.Label17.Text, w.Label34.Text, w.Label35.Text, w.Label36.Text))
        ' Running the wizard leaves the eAgreedExportECF setting stored as "True".
        Assert.Equal("True", elbeVio.GlobalProcedurs.NactiNastaveni("eAgreedExportECF", ""))
        ' New recipes, new, changed nutrition rows, new tips.
        Assert.Equal("1|0|1|0", mSummary)
        Assert.Equal("Kulajda", TestEnv.Sql("SELECT RNAME FROM RECIPE"))
        Assert.Equal("80", TestEnv.Sql("SELECT CAST(RENERGY AS INTEGER) FROM NUTRITION"))
        Assert.Equal("20310401.ecf", TestEnv.Sql("SELECT RNAME FROM DOWNLOADEDPACKS"))
    End Sub

    ''' <summary>A left mouse click in the middle of a grid cell, as the grid gets it from the window system.</summary>
    Private Shared Sub ClickCell(mGrid As DataGridView, mColumn As Integer, mRow As Integer)
        ' The cell's display rectangle is in grid client coordinates. Its centre uses integer
        ' division: a cell at X 40 with width 25 gives 40 + 12 = 52.
        Dim mCell As Rectangle = mGrid.GetCellDisplayRectangle(mColumn, mRow, False)
        Dim mArgs As New MouseEventArgs(MouseButtons.Left, 1, mCell.X + mCell.Width \ 2, mCell.Y + mCell.Height \ 2, 0)
        ' The protected handlers are found on Control and invoked on the grid, so the grid's own
        ' overrides run in the order a real click raises them. MouseEventArgs derives from
        ' EventArgs, so OnClick takes the same arguments.
        For Each mName As String In {"OnMouseDown", "OnMouseUp", "OnClick", "OnMouseClick"}
            GetType(Control).GetMethod(mName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mGrid, {mArgs})
        Next
    End Sub

    <Fact>
    Public Sub MouseClicksOnThePackCheckBoxesToggleThem()
        ServePack("Dezerty", "Dezerty|5|0|0")
        ServePack("Polevky", "Polévky|12|3|1")
        TestEnv.StartProgram()
        Dim mSeen As String = ""
        ' Both new packs come ticked; on the wizard's first opening each click toggles one and is counted.
        RunWizard({4}, Sub(w)
                           ' Rows 0, 1 and 0 in turn. After each click both check boxes and the
                           ' last word of Label37 are recorded. From True,True the trace is
                           ' False,True,1, then False,False,0, then True,False,1.
                           For Each mRow As Integer In {0, 1, 0}
                               ClickCell(w.GridList, 1, mRow)
                               mSeen &= w.GridList.Item(1, 0).Value & "," & w.GridList.Item(1, 1).Value & "," & w.Label37.Text.Split(" "c).Last() & "|"
                           Next
                       End Sub)
        Assert.Equal("False,True,1|False,False,0|True,False,1|", mSeen)
    End Sub

    <Fact>
    Public Sub WizardStopsAnUnpaidUserAtThePricePage()
        ServePack("Polevky", "Polévky|12|3|1")
        TestEnv.StartProgram()
        ' The prices and the recipe count are zeroed beforehand, so the page can only show what it
        ' reads from server.ini (490 Kč, 19 EUR) and from the sidecar (12 recipes).
        elbeVio.Main.CZKPrice = "0"
        elbeVio.Main.EURPrice = "0"
        elbeVio.Main.SumCountRecipesInPacks = "0"
        Dim mPage As String = ""
        RunWizard({4, 5}, Sub(w) w.Next_Button.PerformClick(),
                  Sub(w) mPage = String.Join("|", w.Next_Button.Enabled, w.Label45.Text, w.Label47.Text, w.Label68.Text, w.Label26.Text))
        ' Next stays off: the packs must be paid for first. One pack is priced 10 (no credit), the yearly
        ' price and the recipe count come from the server.
        Assert.Equal("False|10|10|490 Kč ( 19 EUR ) " & LCase(elbeVio.Functions.Lng("IMR00192")) & "|" & elbeVio.Functions.Lng("ACT00041") & ": 12", mPage)
        ' The wizard stopped before any download, so no pack was recorded.
        Assert.Equal("0", TestEnv.Sql("SELECT count(*) FROM DOWNLOADEDPACKS"))
    End Sub

    <Fact>
    Public Sub PackDownloadForAnUnpaidUserUsesOneCredit()
        ServePack("20310501", "Polévky|1|0|0", MakePack("20310501", "Gulášovka"))
        TestEnv.StartProgram()
        ' eLastView holds the credit count in the form mNKCode gives it. The padded "    2" stands
        ' for two credits, and after decoding and Trim it reads back as "1" once one download used
        ' a credit.
        elbeVio.GlobalProcedurs.UlozNastaveni("eLastView", elbeVio.Functions.mNKCode("    2"))
        ' The download is called directly, without the wizard, for the one named pack.
        elbeVio.GlobalProcedurs.DownloadRecipes({"20310501.ecf"})
        Assert.Equal(1, elbeVio.Main.mpOkRecipes)
        Assert.Equal("Gulášovka", TestEnv.Sql("SELECT RNAME FROM RECIPE"))
        Assert.Equal("1", Trim(elbeVio.Functions.mNKDeCode(elbeVio.GlobalProcedurs.NactiNastaveni("eLastView", ""))))
    End Sub

    <Fact>
    Public Sub AutoActivationAgainstARefusingServerAddsNoActivation()
        TestEnv.StartProgram()
        ' An expired period and a blocked one for this month.
        AddActivation("202001", "202012")
        ' The second period covers the current month but is blocked. Neither row counts as paid,
        ' which PaidUpdateRecipes confirms at the end.
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO ACTIVATION (RPERIODFROM, RPERIODTO, RISBLOCKED, RACTIVATIONCODE, RVALID) VALUES (" & elbeVio.Main.App.OriginalSysDate & ", " & elbeVio.Main.App.OriginalSysDate & ", 1, 'BLOCKED', 1)")
        ' A snapshot of all activation rows, compared afterwards to show that the refused
        ' activation changed none of them.
        Dim mBefore As String = TestEnv.Sql("SELECT LIST(RPERIODFROM || '-' || RPERIODTO || '-' || RISBLOCKED || '-' || RVALID) FROM ACTIVATION")
        Assert.False(elbeVio.Functions.AutoActivate(True))
        Assert.Equal({elbeVio.Functions.Lng("ACT00018") & "."}, TestEnv.Messages)
        Assert.Equal(mBefore, TestEnv.Sql("SELECT LIST(RPERIODFROM || '-' || RPERIODTO || '-' || RISBLOCKED || '-' || RVALID) FROM ACTIVATION"))
        Assert.False(elbeVio.Functions.PaidUpdateRecipes())
    End Sub

    <Fact>
    Public Sub StartupCheckReadsTheServerDateVersionAndPacks()
        ServePack("Polevky", "Polévky|12|3|1")
        ' Replaces the default settings: no price line, a newer version with its own address, and
        ' a server date of 15.03.2031.
        Server.Settings("version=99.1.2|http://www.recipe-app.example/new", "date=15.03.2031")
        TestEnv.StartProgram()
        AddActivation("203101", "203112")
        ' The paid period 203101–203112 does not count before the server's date is read.
        Assert.False(elbeVio.Functions.PaidUpdateRecipes())
        ' Resetting the flag makes MainUpdate run its check again in this program start.
        elbeVio.Main.CheckedUpdates = False
        elbeVio.My.MyProject.Forms.FMain.MainUpdate()
        ' The server's month decides the subscription.
        Assert.Equal("203103", elbeVio.Main.App.OriginalSysDate)
        ' The server's date 15.03.2031 sets the month to 203103, which lies inside 203101–203112,
        ' so the subscription now counts.
        Assert.True(elbeVio.Functions.PaidUpdateRecipes())
        ' MainInfo(0) carries the new pack's recipe count from its sidecar. MainInfo(1) carries
        ' the server's version and its download address.
        Assert.Contains(": 12)", elbeVio.xGlobal.MainInfo(0).mText)
        Assert.Contains(" v.99.1.2 ", elbeVio.xGlobal.MainInfo(1).mText)
        Assert.Contains("externalopenwww-http://www.recipe-app.example/new""", elbeVio.xGlobal.MainInfo(1).mText)
    End Sub

    <Fact>
    Public Sub AutostartCheckboxWritesTheShortcut()
        Dim mData As String = TestEnv.StartProgram()
        Directory.CreateDirectory(Path.Combine(mData, "Startup"))
        ' Pointing the startup folder into the test's data folder keeps the shortcut out of the
        ' real startup folder.
        elbeVio.Main.App.PathStartup = mData & "\Startup"
        Dim mLink As String = Path.Combine(mData, "Startup", "elbeVio.lnk")
        Using mSettings As New elbeVio.FSettings
            mSettings.Check_AutoUpdate.Checked = True
            Assert.Empty(TestEnv.Messages)
            ' The shortcut is read as text. It holds an Exec line starting the program with /u and
            ' an X-WindowStyle line.
            Dim mText As String = File.ReadAllText(mLink)
            Assert.Contains("Exec=""" & elbeVio.Main.App.Path & "\elbeVio.exe"" /u", mText)
            Assert.Contains("X-WindowStyle=7", mText)
            ' Clearing the box deletes the shortcut file again.
            mSettings.Check_AutoUpdate.Checked = False
            Assert.False(File.Exists(mLink))
        End Using
    End Sub

End Class
