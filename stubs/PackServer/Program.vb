' Stands in for the vendor's web servers that elbeVio calls over HTTP: the recipe pack list and pack
' downloads, price and recipe count, server date, version check, activation codes, info panel,
' analytics, purchase pages and upload endpoints. The program reaches it as an HTTP proxy
' (http_proxy=http://127.0.0.1:8765), so only the path of each request counts, not the host.
'   PackServer.exe [port] [--packs DIR]   (port 8765 and the current folder by default)
' DIR holds the packs (<name>.ecf), one optional line per pack in <name>.txt
' ("description|recipes|nutrition|tips") and server.ini ("price=CZK|EUR", "version=x.y.z|url", and
' "date=dd.MM.yyyy" for a server date other than today).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program
    Private Const MaxHeadBytes As Integer = 65536
    Private Const MaxBodyBytes As Long = 67108864
    Private ReadOnly EncodeWin As Encoding = Encoding.GetEncoding("windows-1250")
    Private mPacksDir As String
    Private mListener As TcpListener
    Private mStopping As Boolean

    Function Main(ByVal args() As String) As Integer
        Dim mPort As Integer = 8765
        mPacksDir = Directory.GetCurrentDirectory()
        Dim i As Integer = 0
        Do While i <= UBound(args)
            If args(i) = "--packs" And i < UBound(args) Then
                i += 1
                mPacksDir = Path.GetFullPath(args(i))
            ElseIf IsNumeric(args(i)) Then
                mPort = CInt(args(i))
            Else
                Console.Error.WriteLine("usage: PackServer.exe [port] [--packs DIR]")
                Return 2
            End If
            i += 1
        Loop

        mListener = New TcpListener(IPAddress.Loopback, mPort)
        mListener.Start()
        AddHandler Console.CancelKeyPress, AddressOf StopServer
        Console.WriteLine("PackServer listening on 127.0.0.1:" & mPort & ", packs in " & mPacksDir)

        ' One connection at a time, one request per connection.
        Do Until mStopping
            Dim mClient As TcpClient
            Try
                mClient = mListener.AcceptTcpClient()
            Catch ex As Exception
                If mStopping Then Exit Do
                Continue Do
            End Try
            Using mClient
                Try
                    ServeClient(mClient)
                Catch ex As Exception
                    Console.WriteLine("  error: " & ex.Message)
                End Try
            End Using
        Loop
        Console.WriteLine("PackServer stopped")
        Return 0
    End Function

    Private Sub StopServer(ByVal sender As Object, ByVal e As ConsoleCancelEventArgs)
        e.Cancel = True
        mStopping = True
        mListener.Stop()
    End Sub

    Private Sub ServeClient(ByVal mClient As TcpClient)
        mClient.ReceiveTimeout = 10000
        mClient.SendTimeout = 10000
        Dim mStream As NetworkStream = mClient.GetStream()

        ' Request head, byte by byte up to the empty line.
        Dim mHead As New MemoryStream
        Dim b As Integer
        Do
            b = mStream.ReadByte()
            If b < 0 Or mHead.Length >= MaxHeadBytes Then Exit Sub
            mHead.WriteByte(CByte(b))
        Loop Until mHead.Length >= 4 AndAlso Encoding.ASCII.GetString(mHead.GetBuffer(), CInt(mHead.Length) - 4, 4) = vbCrLf & vbCrLf

        Dim mLines() As String = Split(Encoding.ASCII.GetString(mHead.ToArray()), vbCrLf)
        Console.WriteLine(Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & mLines(0))
        Dim mParts() As String = Split(mLines(0), " ")
        If UBound(mParts) < 2 Then
            Reply(mStream, "400 Bad Request", "text/plain", "")
            Exit Sub
        End If

        ' Body (uploads): answer a 100-continue, then read and drop what Content-Length announces.
        Dim mLength As Long = 0
        For i As Integer = 1 To UBound(mLines)
            Dim mColon As Integer = mLines(i).IndexOf(":"c)
            If mColon > 0 Then
                Dim mName As String = mLines(i).Substring(0, mColon).Trim().ToLowerInvariant()
                Dim mValue As String = mLines(i).Substring(mColon + 1).Trim()
                If mName = "content-length" Then Long.TryParse(mValue, mLength)
                If mName = "expect" And mValue.ToLowerInvariant() = "100-continue" Then
                    Dim mContinue() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    mStream.Write(mContinue, 0, mContinue.Length)
                End If
            End If
        Next
        Dim mBuffer(8191) As Byte
        Dim mLeft As Long = Math.Min(mLength, MaxBodyBytes)
        Do While mLeft > 0
            Dim n As Integer = mStream.Read(mBuffer, 0, CInt(Math.Min(mLeft, mBuffer.Length)))
            If n <= 0 Then Exit Do
            mLeft -= n
        Loop

        Answer(mStream, RequestPath(mParts(1)))
    End Sub

    ''' <summary>
    ''' The path of "http://host/path?query" (proxy form) or of "/path?query", unescaped.
    ''' </summary>
    Private Function RequestPath(ByVal mTarget As String) As String
        If mTarget.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
            Dim mSlash As Integer = mTarget.IndexOf("/"c, 7)
            mTarget = If(mSlash < 0, "/", mTarget.Substring(mSlash))
        End If
        Dim mQuery As Integer = mTarget.IndexOfAny(New Char() {"?"c, "#"c})
        If mQuery >= 0 Then mTarget = mTarget.Substring(0, mQuery)
        Return Uri.UnescapeDataString(mTarget)
    End Function

    Private Sub Answer(ByVal mStream As Stream, ByVal mPath As String)
        Dim mLower As String = mPath.ToLowerInvariant()

        If mLower.StartsWith("/recipepack/") Then
            SendPack(mStream, mPath.Substring(12))
            Exit Sub
        End If

        Select Case mLower
            Case "/packs.php", "/ek_815d3wn9f0q.php"
                Dim mList As New StringBuilder
                For Each mPack As String() In ReadPacks()
                    mList.Append(String.Join("|", mPack) & vbLf)
                Next
                Reply(mStream, "200 OK", "text/plain", mList.ToString())
            Case "/countrecipesinpack.php"
                Dim mSum As Long = 0
                For Each mPack As String() In ReadPacks()
                    mSum += CLng(mPack(2))
                Next
                Reply(mStream, "200 OK", "text/plain", CStr(mSum))
            Case "/price.php"
                Reply(mStream, "200 OK", "text/plain", ReadSetting("price"))
            Case "/version.php"
                Reply(mStream, "200 OK", "text/plain", ReadSetting("version"))
            Case "/ek_801531assf1time.php"
                Reply(mStream, "200 OK", "text/plain", If(ReadSetting("date") <> "", ReadSetting("date"), Format(Now, "dd.MM.yyyy")))
            Case "/ek_803532wsqf13.php", "/ecb_apl_analytics.php", "/ecb_821572fwxf23ftp.php", "/ecb_821572fwxf23check.php",
                 "/ecb_apl_uploadxmlrecipe.php", "/pack_register.php", "/load_xml.php", "/getusr.php"
                ' No activation codes, no upload account, nothing registered: an empty answer.
                Reply(mStream, "200 OK", "text/plain", "")
            Case "/ecb_infopanel.php", "/packs"
                Reply(mStream, "200 OK", "text/html", "<html></html>")
            Case "/buy.php", "/subscriptioninfo.php", "/changecode.php", "/donate"
                Reply(mStream, "200 OK", "text/html", "<html><body><p>Purchases and payments are not available.</p></body></html>")
            Case Else
                Reply(mStream, "404 Not Found", "text/plain", "")
        End Select
    End Sub

    ''' <summary>
    ''' One entry per DIR\*.ecf, sorted by name: {name, description, recipes, nutrition, tips}, taken
    ''' from the first line of DIR\name.txt; without it the description is the name and counts are 0.
    ''' </summary>
    Private Function ReadPacks() As List(Of String())
        Dim mPacks As New List(Of String())
        Dim mFiles() As String = Directory.GetFiles(mPacksDir, "*.ecf")
        Array.Sort(mFiles, StringComparer.Ordinal)
        For Each mFile As String In mFiles
            Dim mName As String = Path.GetFileNameWithoutExtension(mFile)
            Dim mPack() As String = {mName, mName, "0", "0", "0"}
            Dim mSidecar As String = Path.Combine(mPacksDir, mName & ".txt")
            If File.Exists(mSidecar) Then
                Dim mFields() As String = Split(Split(File.ReadAllText(mSidecar).Trim(), vbLf)(0).Trim(), "|")
                If mFields(0).Trim() <> "" Then mPack(1) = mFields(0).Trim()
                For i As Integer = 1 To Math.Min(UBound(mFields), 3)
                    Dim mCount As Integer
                    If Integer.TryParse(mFields(i).Trim(), mCount) And mCount >= 0 Then mPack(i + 1) = CStr(mCount)
                Next
            End If
            mPacks.Add(mPack)
        Next
        Return mPacks
    End Function

    ''' <summary>
    ''' The value of "key=value" in DIR\server.ini ("" when missing); lines starting with ; or # are comments.
    ''' </summary>
    Private Function ReadSetting(ByVal mKey As String) As String
        Dim mIni As String = Path.Combine(mPacksDir, "server.ini")
        If File.Exists(mIni) Then
            For Each mLine As String In File.ReadAllLines(mIni)
                mLine = mLine.Trim()
                If mLine.StartsWith(mKey & "=", StringComparison.OrdinalIgnoreCase) Then Return mLine.Substring(mKey.Length + 1).Trim()
            Next
        End If
        Return ""
    End Function

    Private Sub SendPack(ByVal mStream As Stream, ByVal mName As String)
        Dim mFile As String = Path.Combine(mPacksDir, mName)
        If mName = "" Or mName <> Path.GetFileName(mName) Or Not mName.EndsWith(".ecf", StringComparison.OrdinalIgnoreCase) Or Not File.Exists(mFile) Then
            Reply(mStream, "404 Not Found", "text/plain", "")
            Exit Sub
        End If
        Using mPack As New FileStream(mFile, FileMode.Open, FileAccess.Read)
            Dim mHead() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf &
                                                          "Content-Length: " & mPack.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            mStream.Write(mHead, 0, mHead.Length)
            mPack.CopyTo(mStream)
        End Using
        Console.WriteLine("  -> 200 " & mName)
    End Sub

    ''' <summary>
    ''' Writes a whole HTTP/1.0 answer; text goes out in windows-1250, which the program reads.
    ''' </summary>
    Private Sub Reply(ByVal mStream As Stream, ByVal mStatus As String, ByVal mType As String, ByVal mBody As String)
        Dim mBytes() As Byte = EncodeWin.GetBytes(mBody)
        Dim mHead() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 " & mStatus & vbCrLf & "Content-Type: " & mType & "; charset=windows-1250" & vbCrLf &
                                                      "Content-Length: " & mBytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        mStream.Write(mHead, 0, mHead.Length)
        mStream.Write(mBytes, 0, mBytes.Length)
        Console.WriteLine("  -> " & mStatus)
    End Sub
End Module
