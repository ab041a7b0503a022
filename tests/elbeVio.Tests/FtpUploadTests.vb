Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The admin's FTP upload of packs, against a real FTP server (Debian's python3-pyftpdlib) on a free port of
''' 127.0.0.1 with a user, a password and a new root folder holding www/updates.
''' </summary>
Public Class FtpUploadTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own root folder and its
    ''' own server.
    ''' </summary>
    Private ReadOnly Root As String = TestEnv.NewDataFolder()
    Private ReadOnly Port As Integer
    Private ReadOnly mServer As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Root, "www", "updates"))
        ' Port 0 lets the system pick a free port. The listener is stopped so the FTP server can
        ' bind that port.
        Dim mFree As New TcpListener(IPAddress.Loopback, 0)
        mFree.Start()
        Port = CType(mFree.LocalEndpoint, IPEndPoint).Port
        mFree.Stop()
        mServer = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & Port & " -w -d """ & Root & """ -u admin -P heslo") With {.UseShellExecute = False, .RedirectStandardError = True})
        ' Standard error is read asynchronously so the server's log output cannot fill the pipe
        ' and stall it.
        mServer.BeginErrorReadLine()
        ' Waits up to 100 × 100 ms, about 10 s, until the server accepts a connection. If it never
        ' does, the loop just ends and the test goes on.
        For i As Integer = 1 To 100
            Try
                Using mClient As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the address so no later test connects to this server, which is killed on the next
        ' line.
        elbeVio.Functions.SetRegistryValue("FTPAddress", "")
        mServer.Kill()
        mServer.WaitForExit()
        mServer.Dispose()
    End Sub

    <Fact>
    Public Sub GeneratedPackIsUploadedToTheFtpUpdatesFolder()
        TestEnv.StartProgram()
        ' The single recipe that the pack is built from.
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO RECIPE (RID, RNAME, RBODYCOUNT, RPROCEDURE) VALUES ('F1', 'Kulajda', 4, 'Uvařit.')")
        ixteNia.Firebird.ExecuteSQLStmt("INSERT INTO NUTRITION (RNAME, RENERGY) VALUES ('brambory', 80)")
        elbeVio.Functions.SetRegistryValue("FTPAddress", "127.0.0.1:" & Port)
        elbeVio.Functions.SetRegistryValue("FTPUserName", "admin")
        elbeVio.Functions.SetRegistryValue("FTPPassword", "heslo")
        ' Admin mode for the generator; the Finally block resets it even when the assertion fails,
        ' so later tests do not run as admin.
        elbeVio.Main.App.EKAdmin = True
        Try
            Using mForm As New elbeVio.FGenerateRecipePack
                ' The registration on the vendor's portal that follows the upload has no server here.
                Assert.Throws(Of WebException)(Sub() mForm.GeneratePack("20310601", "Polévky"))
            End Using
        Finally
            elbeVio.Main.App.EKAdmin = False
        End Try
        ' The local copy of the pack, named after the first argument passed to GeneratePack.
        Dim mPack As String = TestEnv.Native(elbeVio.Main.App.PathApplicationData & "\SendRecipes\20310601.ecf")
        ' A byte-for-byte match shows the upload arrived complete and unchanged.
        Assert.Equal(File.ReadAllBytes(mPack), File.ReadAllBytes(Path.Combine(Root, "www", "updates", "20310601.ecf")))
        ' The recipe is marked as sent; there is only one recipe, so the query returns a single
        ' value.
        Assert.Equal("1", TestEnv.Sql("SELECT RADMINSENDING FROM RECIPE"))
    End Sub

    <Fact>
    Public Sub ApprovedPictureOfASentRecipeGoesToItsFtpFolders()
        TestEnv.StartProgram()
        Dim mSent As String = TestEnv.Native(elbeVio.Main.App.PathApplicationData & "\SendRecipes\7")
        For Each mFolder As String In {"pictures", "preview"}
            Directory.CreateDirectory(Path.Combine(mSent, mFolder))
            ' The two folders get different source images, so an upload into the wrong remote
            ' folder fails the byte comparison.
            File.Copy(Path.Combine(TestEnv.BinDir, If(mFolder = "pictures", "Logo.jpg", "ErrorPicture.jpg")), Path.Combine(mSent, mFolder, "x.jpg"))
            Directory.CreateDirectory(Path.Combine(Root, "www", "recipes", "7", mFolder))
        Next
        elbeVio.Functions.SetRegistryValue("FTPAddress", "127.0.0.1:" & Port)
        elbeVio.Functions.SetRegistryValue("FTPUserName", "admin")
        elbeVio.Functions.SetRegistryValue("FTPPassword", "heslo")
        ' Administrace › Schválení obrázků receptů: the pictures of the sent recipes, all ticked; OK uploads them.
        Using mForm As New elbeVio.FPicturePackRecipe
            mForm.TextBox_PackName.Text = "pictures"
            ' Shown so that PerformClick works, since it needs a visible button.
            mForm.Show()
            mForm.Button1.PerformClick()
        End Using
        For Each mFolder As String In {"pictures", "preview"}
            ' Each remote copy must match its local file under recipe 7.
            Assert.Equal(File.ReadAllBytes(Path.Combine(mSent, mFolder, "x.jpg")), File.ReadAllBytes(Path.Combine(Root, "www", "recipes", "7", mFolder, "x.jpg")))
        Next
    End Sub

End Class
