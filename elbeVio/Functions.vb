' Shared helpers that back the UI and data code. Localization runs through LokalForm, which
' settles App.Language once from the registry or installed language files and then relabels a form
' and its controls through Lng and its fallback variants. Lng reloads the language tables when
' they are empty, so lookups also work before any form is localized. Other helpers build random
' IDs and strings, replace substrings, convert dates, read the Windows user name and declare
' WinINet FTP entry points.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Management
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports FirebirdSql.Data.FirebirdClient

Partial Module Functions
    Public Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" _
    (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer

    ''' <summary>
    ''' Creates the folder only when it is missing, and any failure is swallowed, so callers get no
    ''' signal.
    ''' </summary>
    Public Sub CreateAdresar(ByVal Adresar As String)
        Try
            If Not Directory.Exists(Adresar) Then
                Directory.CreateDirectory(Adresar)
            End If
        Catch ex As Exception
        End Try
    End Sub
#Region " Secure functions "
    Private DES As New TripleDESCryptoServiceProvider
    Private MD5 As New MD5CryptoServiceProvider
    Private password As String = "YOUR-PASSWORD"
#End Region
    ''' <summary>
    ''' This overload has no parameters, so calls with two arguments reach the advapi32 declaration.
    ''' The API writes a null-terminated name into the 50-character buffer, and the text is cut at
    ''' the first Chr(0).
    ''' </summary>
    Public Function GetUserName() As String
        Dim lngRet As Integer
        Dim strBuffer As String = New String(" "c, 50)
        Dim lngSize As Integer = 50
        lngRet = GetUserName(strBuffer, lngSize)
        Return strBuffer.Substring(0, strBuffer.IndexOf(Chr(0)))
    End Function
    ''' <summary>
    ''' The language is resolved only while App.Language is empty: first the registry, then english
    ''' when Language\english.lng exists under App.Path, else czech. The choice is saved back to the
    ''' registry, and only this branch calls InitializeLanguage.
    ''' </summary>
    Public Sub LokalForm(ByVal mForm As Form)
        Dim i As Integer
        If (App.Language = "") Then
            App.Language = GetRegistryValue("Language", "")
            If App.Language = "" Then
                If IO.File.Exists(App.Path & "\Language\english.lng") Then
                    App.Language = "english"
                Else
                    App.Language = "czech"
                End If
                Functions.SetRegistryValue("Language", App.Language)
            End If
            InitializeLanguage(App.Language, 0)
        End If
        If mForm.Tag <> "" Then
            mForm.Text = Lng(mForm.Tag)
        End If
        ' Only the form's direct children are passed to SubLokal here.
        For i = 0 To mForm.Controls.Count - 1
            SubLokal(mForm.Controls.Item(i))
        Next
    End Sub
    ''' <summary>
    ''' LngTmp is tried first and LngTmp2 only when that gives "". An empty ID or any exception
    ''' yields "".
    ''' </summary>
    Public Function Lng(ByVal mIDStr As String) As String
        Try
            Dim mText As String = ""
            If (mIDStr <> "") Then
                If (LngTmp.Count = 0) Then InitializeLanguage(App.Language, 0)
                mText = LngTmp(mIDStr)
                If mText = "" Then mText = LngTmp2(mIDStr)
            End If
            Return mText
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as Lng with the order reversed: LngTmp2 first, then LngTmp. It does not reload
    ''' empty tables.
    ''' </summary>
    Public Function Lng2(ByVal mIDStr As String)
        Try
            Dim mText As String

            mText = LngTmp2(mIDStr)
            If mText = "" Then mText = LngTmp(mIDStr)
            Return mText
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' LngTmp3 is tried first, with LngTmp as the fallback.
    ''' </summary>
    Public Function Lng3(ByVal mIDStr As String)
        Try
            Dim mText As String

            mText = LngTmp3(mIDStr)
            If mText = "" Then mText = LngTmp(mIDStr)
            Return mText
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Date and time parts are appended without zero padding, and each random part is 1 to 999
    ''' because Int(999*Rnd()+1) cannot reach 1000. The five random parts are joined by "0", so 5,
    ''' 12, 7, 300 and 45 give "50120703000045".
    ''' </summary>
    Public Function GenerCislo() As String
        Dim Num1, Num2, Num3, Num4, Num5 As Integer
        Randomize()
        Num1 = Int((999 * Rnd()) + 1)
        Num2 = Int((999 * Rnd()) + 1)
        Num3 = Int((999 * Rnd()) + 1)
        Num4 = Int((999 * Rnd()) + 1)
        Num5 = Int((999 * Rnd()) + 1)
        Return Left(App.Ekucharka_ID, 12) & DateAndTime.Day(Now) & Month(Now) & Year(Now) & Hour(Now) & Minute(Now) & Second(Now) & Num1 & "0" & Num2 & "0" & Num3 & "0" & Num4 & "0" & Num5
    End Function
    Public Function GenerString(ByVal mCount As Integer) As String
        Dim ASCIICode As Integer
        Dim Text As String = ""
        Dim I As Integer
        For I = 1 To mCount
            Do
                Randomize()
                ' Int(122*Rnd()+1) gives 1 to 122, and the loop rejects everything except 48-57,
                ' 65-90 and 97-122. Each character is therefore a digit or an ASCII letter.
                ASCIICode = Int((122 * Rnd()) + 1)
            Loop While ASCIICode > 122 Or ASCIICode > 90 And ASCIICode < 97 Or ASCIICode > 57 And ASCIICode < 65 Or ASCIICode < 48
            Text = Text & Chr(ASCIICode)
        Next
        Return Text
    End Function

    ''' <summary>
    ''' Each pass replaces the first remaining match and rescans from the start. For "a.b.c" with
    ''' "." to "-", pass one finds position 2 and builds "a" &amp; "-" &amp; "b.c".
    ''' </summary>
    Public Function ReplacedString(ByVal mString As String, ByVal mOldChar As String, ByVal mNewChar As String) As String
        Dim mPoz As Double
        Dim mTmpStr As String = mString
        Do While (InStr(1, mTmpStr, mOldChar) <> 0)
            mPoz = InStr(1, mTmpStr, mOldChar)
            mTmpStr = Left(mTmpStr, mPoz - 1) & mNewChar & Right(mTmpStr, Len(mTmpStr) - (mPoz + (Len(mOldChar) - 1)))
        Loop
        ReplacedString = mTmpStr
    End Function

    ''' <summary>
    ''' Keeps the trailing "..." or ":" of the current caption, so "Save..." becomes Lng(mTag) &amp;
    ''' "...".
    ''' </summary>
    Public Function TagLng(ByVal mTag As String, ByVal mText As String) As String
        If Right(mText, 3) = "..." Then
            Return Lng(mTag) & "..."
        ElseIf Right(mText, 1) = ":" Then
            Return Lng(mTag) & ":"
        Else
            Return Lng(mTag)
        End If
    End Function

    ''' <summary>
    ''' Converts in both directions. "31.12.2020" splits into three parts and becomes "20201231",
    ''' and any text without exactly two dots is read as yyyymmdd, so "20201231" becomes
    ''' "31.12.2020".
    ''' </summary>
    Public Function EKConversionDate(ByVal DateText As String) As String
        Dim mParts() As String = Split(DateText, ".")
        If UBound(mParts) = 2 Then
            Return mParts(2) & mParts(1) & mParts(0)
        Else
            Return Right(DateText, 2) & "." & Mid(DateText, 5, 2) & "." & Left(DateText, 4)
        End If
    End Function

#Region " IE getURL functions "

    ''' <summary>
    ''' WinINet's service code for FTP, passed as lService to InternetConnect.
    ''' </summary>
    Private Const INTERNET_SERVICE_FTP = 1

    '*** Declare Internet open/connection functions
    Private Declare Function InternetCloseHandle Lib "wininet.dll" _
    (ByVal HINet As Integer) As Integer
    Private Declare Function InternetOpen Lib "wininet.dll" _
    Alias "InternetOpenA" (ByVal sAgent As String, ByVal lAccessType As Integer, _
    ByVal sProxyName As String, ByVal sProxyBypass As String, _
    ByVal lFlags As Integer) As Integer
    Private Declare Function InternetConnect Lib "wininet.dll" _
    Alias "InternetConnectA" (ByVal hInternetSession As Integer, _
    ByVal sServerName As String, ByVal nServerPort As Integer, _
    ByVal sUsername As String, ByVal sPassword As String, _
    ByVal lService As Integer, ByVal lFlags As Integer, _
    ByVal lContext As Integer) As Integer
    Private Declare Function FtpGetFile Lib "wininet.dll" _
    Alias "FtpGetFileA" (ByVal hFtpSession As Integer, _
    ByVal lpszRemoteFile As String, ByVal lpszNewFile As String, _
    ByVal fFailIfExists As Boolean, ByVal dwFlagsAndAttributes As Integer, _
    ByVal dwFlags As Integer, ByVal dwContext As Integer) As Boolean
    Private Declare Function FtpPutFile Lib "wininet.dll" _
    Alias "FtpPutFileA" (ByVal hFtpSession As Integer, _
    ByVal lpszLocalFile As String, ByVal lpszRemoteFile As String, _
    ByVal dwFlags As Integer, ByVal dwContext As Integer) As Boolean
    ''' <summary>
    ''' Module-level handle and result slots, typed Integer to match the first set of declarations.
    ''' </summary>
    Dim INet As Integer
    Dim INetConn As Integer
    Dim RC As Boolean

    ''' <summary>
    ''' Same entry points declared again with Long parameters. VB resolves each call to the overload
    ''' whose parameter types match the arguments.
    ''' </summary>
    Private Declare Function InternetOpen Lib "wininet.dll" Alias "InternetOpenA" _
     (ByVal sAgent As String, ByVal lAccessType As Long, _
     ByVal sProxyName As String, ByVal sProxyBypass As String, _
     ByVal lFlags As Long) As Long
    Private Declare Function InternetConnect Lib "wininet.dll" _
    Alias "InternetConnectA" (ByVal hInternetSession As Long, _
    ByVal sServerName As String, ByVal nServerPort As Integer, _
    ByVal sUserName As String, ByVal sPassword As String, _
    ByVal lService As Long, ByVal lFlags As Long, _
    ByVal lContext As Long) As Long
    Private Declare Function FtpPutFile Lib "wininet.dll" Alias "FtpPutFileA" _
    (ByVal hConnect As Long, ByVal lpszLocalFile As String, _
    ByVal lpszNewRemoteFile As String, ByVal dwFlags As Long, _
    ByVal dwContext As Long) As Boolean
#End Region
End Module
