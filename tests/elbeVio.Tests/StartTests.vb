Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub DatabaseFromSchemaOpensAndReadsItsVersion()
        ' The database is copied from data.int into a new temp folder, so each run opens an
        ' untouched file.
        Dim mFile As String = Path.Combine(TestEnv.NewDataFolder(), "data.dnk")
        File.Copy(Path.Combine(TestEnv.BinDir, "data.int"), mFile)
        ' Tests share one static connection and run one at a time, so any connection left open by
        ' an earlier test is closed first.
        ixteNia.Firebird.CloseSQLConnection()
        Assert.True(ixteNia.Firebird.OpenSQLConnection(mFile, False))
        ' The schema shipped in data.int is expected to store data version 431 in Settings.
        Assert.Equal("431", ixteNia.Firebird.SelectSQL("SELECT ValueN FROM Settings WHERE NameN = 'eDataVersion'"))
        ixteNia.Firebird.CloseSQLConnection()
    End Sub

    <Fact>
    Public Sub StartOpensTheDatabaseAndReadsTheSettings()
        Dim mData As String = TestEnv.StartProgram()
        Assert.Equal(mData & "\Data\data.dnk", elbeVio.Main.App.DBPath)
        Assert.Equal(0, elbeVio.Main.App.AppDBRunUpdate)
        Assert.Equal(Data.ConnectionState.Open, ixteNia.Firebird.myConnection.State)
        ' LoadParameters2 gives a new installation its ID, stores it and marks the first run.
        Assert.NotEqual("", elbeVio.Main.App.Ekucharka_ID)
        Assert.NotEqual("", TestEnv.Sql("SELECT ValueN FROM Settings WHERE NameN = 'eKucharkaID'"))
        Assert.True(elbeVio.Main.App.FirstRun)
    End Sub

    <Fact>
    Public Sub AdminStartWorksInTheProjectFolderOfTheSetting()
        Dim mProject As String = TestEnv.StartProgram(mAdmin:=True)
        Assert.True(elbeVio.Main.App.EKAdmin)
        ' In admin mode paths are built from the ProjectPath setting, which StartProgram sets to
        ' the returned folder.
        Assert.Equal(mProject & "\elbeVio\bin\Debug\_ProgramData", elbeVio.Main.App.PathApplicationData)
        Assert.Equal(mProject & "\elbeVio\bin\Debug\NK_data.dnk", elbeVio.Main.App.DBPath)
        ' The working folders were made and can be written to: no message.
        Assert.Empty(TestEnv.Messages)
        Assert.Equal(Data.ConnectionState.Open, ixteNia.Firebird.myConnection.State)
    End Sub

    <Fact>
    Public Sub EveryFormFindsItsResources()
        TestEnv.StartProgram()
        Dim mFailed As New List(Of String)
        For Each mType As Type In GetType(elbeVio.FMain).Assembly.GetTypes()
            If Not mType.IsSubclassOf(GetType(Form)) Then Continue For
            Try
                ' Each form is built with its parameterless constructor and disposed at once;
                ' CreateInstance wraps constructor exceptions, so the inner message is recorded.
                Using mForm As Form = CType(Activator.CreateInstance(mType), Form)
                End Using
            Catch ex As Exception
                mFailed.Add(mType.Name & ": " & If(ex.InnerException, ex).Message)
            End Try
        Next
        Assert.Empty(mFailed)
    End Sub

End Class
