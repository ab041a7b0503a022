Imports System.IO

''' <summary>
''' ixteNia, the database updater: CheckDatabase on a missing, a current and an outdated database,
''' and the backup / restore choice of its main form.
''' </summary>
Public Class IxteNiaTests

    ''' <summary>A new data folder with Data\Backup, as elbeVio's start leaves it before it runs ixteNia.</summary>
    Private Function NewData(mWithDatabase As Boolean) As String
        Dim mData As String = TestEnv.NewDataFolder()
        Directory.CreateDirectory(Path.Combine(mData, "Data", "Backup"))
        If mWithDatabase Then File.Copy(Path.Combine(TestEnv.BinDir, "data.int"), Path.Combine(mData, "Data", "data.dnk"))
        Return mData
    End Function

    ''' <summary>
    ''' ixteNia's main form without its FMain_Load (that takes App.Path from the test runner's folder),
    ''' and the globals as FMain_Load sets them.
    ''' </summary>
    Private Function PrepareIxteNia(mData As String) As ixteNia.FMain
        ixteNia.Firebird.CloseSQLConnection()
        ixteNia.xGlobal.App = New ixteNia.xGlobal.SetingsEK With {.Path = TestEnv.BinDir, .PathApplicationData = mData, .DBPath = mData & "\Data\data.dnk",
                                                   .PicturesPath = mData & "\Data\Pictures", .Language = "czech", .DataVersion = 431}
        ixteNia.xGlobal.InitializeLanguage("")
        Dim mForm As ixteNia.FMain = ixteNia.My.MyProject.Forms.FMain
        RemoveHandler mForm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), mForm, "FMain_Load"), EventHandler)
        Return mForm
    End Function

    ''' <summary>ixteNia's main form shown, then CheckDatabase.</summary>
    Private Function StartIxteNia(mData As String) As ixteNia.FMain
        Dim mForm As ixteNia.FMain = PrepareIxteNia(mData)
        mForm.Show()
        ixteNia.xUpdateDatabase.CheckDatabase()
        Return mForm
    End Function

    <Fact>
    Public Sub CheckDatabaseWithoutDatabaseInstallsTheTemplate()
        TestEnv.ClearMessages()
        Dim mData As String = NewData(False)
        ' CheckDatabase runs in the form's Load within the form's message loop, as in the program: its
        ' Application.Exit ends that loop (and so cannot end a later dialog of the test run).
        Dim mForm As ixteNia.FMain = PrepareIxteNia(mData)
        Dim mExited As Boolean
        AddHandler mForm.Load, Sub()
                                   ixteNia.xUpdateDatabase.CheckDatabase()
                                   mExited = mForm.IsDisposed
                                   If Not mExited Then mForm.Close()
                               End Sub
        Application.Run(mForm)
        Assert.True(mExited)
        Assert.Equal(2, ixteNia.xGlobal.App.RunUpdateState)
        Assert.True(File.Exists(Path.Combine(mData, "Data", "data.dnk")))
        Assert.Equal(MsgBoxResult.Ok, MsgBox("ixteNia"))
        Assert.Equal("ixteNia", TestEnv.Messages.Single())
    End Sub

    <Fact>
    Public Sub BackupAndRestoreFromTheChoiceOnACurrentDatabase()
        TestEnv.ClearMessages()
        Dim mData As String = NewData(True)
        Dim mForm As ixteNia.FMain = StartIxteNia(mData)
        Assert.Equal(0, ixteNia.xGlobal.App.RunUpdateState)
        Assert.True(mForm.FBackupRadio.Visible And mForm.FRestoreRadio.Visible And mForm.FStart.Visible And mForm.FPathText.Visible)
        Assert.True(mForm.FBackupRadio.Checked)
        Assert.Equal(mData & "\Data\Backup\", mForm.FPathText.Text)

        Assert.Equal("OK", ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO RECIPE (RID, RNAME) VALUES ('ix1', 'Bábovka')"))
        mForm.FStart.PerformClick()
        Dim mBackup As String = mData & "\Data\Backup\" & Format(Now, "yyyy-MM-dd") & "-001.dnk"
        Assert.True(File.Exists(TestEnv.Native(mBackup)))
        Assert.Equal(ixteNia.xGlobal.Lng("SET00062") & ": " & mBackup, TestEnv.Messages.Last())
        Assert.Equal("OK", ixteNia.Firebird.ExecuteSQLStmt("DELETE FROM RECIPE WHERE RID = 'ix1'", True))

        ' A restore from a file that does not exist is refused and leaves the choice open.
        mForm = StartIxteNia(mData)
        mForm.FRestoreRadio.Checked = True
        mForm.FPathText.Text = mData & "\Data\Backup\none.dnk"
        mForm.FStart.PerformClick()
        Assert.StartsWith(ixteNia.xGlobal.Lng("ERR00025") & ": ", TestEnv.Messages.Last())
        Assert.True(mForm.Visible)
        Assert.Equal("0", TestEnv.Sql("SELECT COUNT(*) FROM RECIPE WHERE RID = 'ix1'"))

        mForm.FPathText.Text = mBackup
        mForm.FStart.PerformClick()
        Assert.Equal(ixteNia.xGlobal.Lng("SET00099") & ": " & mBackup, TestEnv.Messages.Last())
        Assert.False(mForm.Visible)
        ' elbeVio started on that data folder reads the restored recipe.
        TestEnv.StartProgram(mData)
        Assert.Equal("Bábovka", TestEnv.Sql("SELECT RNAME FROM RECIPE WHERE RID = 'ix1'"))
    End Sub

    <Fact>
    Public Sub CheckDatabaseConvertsAnOlderDatabaseKeepingTheUsersRecipe()
        Dim mData As String = ConvertDatabaseOfVersion("400")
        Try
            Assert.True(ixteNia.xGlobal.ProcesStatusUpdate.mClose)
            Assert.False(File.Exists(Path.Combine(mData, "errorlog.log")))
            Assert.True(File.Exists(TestEnv.Native(mData & "\Data\Backup\" & Format(Now, "yyyy-MM-dd") & "-001.dnk")))
            Assert.Equal("431", TestEnv.Sql("SELECT VALUEN FROM SETTINGS WHERE NAMEN = 'eDataVersion'"))
            Assert.Equal("Bramboráky", TestEnv.Sql("SELECT RNAME FROM RECIPE WHERE RID = 'old1'"))
            Assert.NotEqual("0", TestEnv.Sql("SELECT RDATE FROM RECIPE WHERE RID = 'old1'"))
        Finally
            ixteNia.Firebird.myConnection2.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CheckDatabaseConvertsAVersion31DatabaseWithTheTablesAfterItsMenus()
        ConvertDatabaseOfVersion("35")
        Try
            Assert.Equal("Bramboráky", TestEnv.Sql("SELECT RNAME FROM RECIPE WHERE RID = 'old1'"))
            Assert.Equal("rychlé", TestEnv.Sql("SELECT RTEXT FROM TAGS WHERE RID = 7"))
        Finally
            ixteNia.Firebird.myConnection2.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CheckDatabaseRefusesANewerDatabaseAndKeepsIt()
        ConvertDatabaseOfVersion("500")
        Try
            Assert.StartsWith(ixteNia.xGlobal.Lng("DAT00010"), TestEnv.Messages.Single())
            Assert.Equal("Bramboráky", TestEnv.Sql("SELECT RNAME FROM RECIPE WHERE RID = 'old1'"))
        Finally
            ixteNia.Firebird.myConnection2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A database of the given version with one recipe and one tag, through CheckDatabase; returns the data folder when
    ''' the form's timer has closed the form at the end of the conversion thread.
    ''' </summary>
    Private Function ConvertDatabaseOfVersion(mVersion As String) As String
        TestEnv.ClearMessages()
        Dim mData As String = NewData(True)
        ixteNia.Firebird.CloseSQLConnection()
        Assert.True(ixteNia.Firebird.OpenSQLConnection(mData & "\Data\data.dnk"))
        Assert.Equal("OK", ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO RECIPE (RID, RNAME, RDATE) VALUES ('old1', 'Bramboráky', 0)"))
        Assert.Equal("OK", ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO TAGS (RID, RTEXT) VALUES (7, 'rychlé')"))
        Assert.Equal("OK", ixteNia.Firebird.ExecuteSQLStmt("UPDATE SETTINGS SET VALUEN = '" & mVersion & "' WHERE NAMEN = 'eDataVersion'", True))

        Dim mForm As ixteNia.FMain = StartIxteNia(mData)
        Assert.Equal(1, ixteNia.xGlobal.App.RunUpdateState)
        ' The banner (tip*.jpg beside the exe) shows while it converts.
        Assert.NotNull(mForm.PictureBox1.Image)
        Dim mEnd As Date = Now.AddMinutes(3)
        Do Until mForm.IsDisposed Or Now > mEnd
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return mData
    End Function

End Class
