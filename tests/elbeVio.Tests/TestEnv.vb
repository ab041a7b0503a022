Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own start path against a new data folder, and answers the message boxes and
''' dialogs that the tested code opens, so that a test runs without a person.
''' </summary>
Public Module TestEnv
    Public ReadOnly BinDir As String = Path.GetDirectoryName(GetType(TestEnv).Assembly.Location)

    ''' <summary>Texts of the message boxes answered since the last StartProgram / ClearMessages.</summary>
    Public Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes, in order; OK / Yes when empty.</summary>
    Public Answers As New Queue(Of DialogResult)
    ''' <summary>What to do with a modal form of the program when it opens (by type name).</summary>
    Public DialogActions As New Dictionary(Of String, Action(Of Form))

    Private WithEvents mTimer As Timer

    Public Function NewDataFolder() As String
        Dim mDir As String = Path.Combine(Path.GetTempPath(), "elbeVioTest-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(mDir)
        Return mDir
    End Function

    ''' <summary>
    ''' The start as the program does it: FSplash's settings (registry DataPath pointing at a new data
    ''' folder), FMain's LoadParameters1, the database that ixteNia installs from data.int,
    ''' PripojeniTabulky and LoadParameters2. With mData, on that data folder and its database. With
    ''' mAdmin: admin mode (ECAdmin), the data folder being the maker's project folder (ProjectPath).
    ''' </summary>
    Public Function StartProgram(Optional mData As String = Nothing, Optional mAdmin As Boolean = False) As String
        ClearMessages()
        If mData Is Nothing Then mData = NewDataFolder()
        elbeVio.Functions.SetRegistryValue("DataPath", mData)
        elbeVio.Functions.SetRegistryValue("Language", "czech")
        elbeVio.Functions.SetRegistryValue("ECAdmin", If(mAdmin, "1", "0"))
        elbeVio.Functions.SetRegistryValue("ProjectPath", mData)
        ixteNia.Firebird.CloseSQLConnection()
        elbeVio.Main.App = New elbeVio.Main.SetingsEK
        elbeVio.Main.LngTmp.Clear()
        Using mSplash As New elbeVio.FSplash
            mSplash.Show()
            mSplash.Hide()
        End Using
        elbeVio.Main.App.Path = BinDir
        elbeVio.xGlobal.LoadParameters1()
        CopyTemplates(Native(elbeVio.Main.App.PathApplicationData))
        Directory.CreateDirectory(Path.GetDirectoryName(Native(elbeVio.Main.App.DBPath)))
        If Not File.Exists(Native(elbeVio.Main.App.DBPath)) Then File.Copy(Path.Combine(BinDir, "data.int"), Native(elbeVio.Main.App.DBPath))
        Assert.True(elbeVio.xInternal.PripojeniTabulky())
        elbeVio.xGlobal.LoadParameters2()
        Return mData
    End Function

    ''' <summary>The data-folder templates, as the start script copies them.</summary>
    Public Sub CopyTemplates(mData As String)
        Dim mSource As String = Path.Combine(BinDir, "Templates")
        If Not Directory.Exists(mSource) Then Exit Sub
        For Each mFile As String In Directory.GetFiles(mSource, "*", SearchOption.AllDirectories)
            Dim mTarget As String = Path.Combine(mData, "Templates", mFile.Substring(mSource.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(mTarget))
            If Not File.Exists(mTarget) Then File.Copy(mFile, mTarget)
        Next
    End Sub

    ''' <summary>A path of the program (with backslashes) as this machine's file system names it.</summary>
    Public Function Native(mPath As String) As String
        Return mPath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    Public Function Sql(mText As String) As String
        Return ixteNia.Firebird.SelectSQL(mText)
    End Function

    Public Sub ClearMessages()
        Messages.Clear()
        Answers.Clear()
        DialogActions.Clear()
        If mTimer Is Nothing Then
            mTimer = New Timer With {.Interval = 50}
        End If
        mTimer.Enabled = True
    End Sub

    Private Sub mTimer_Tick(sender As Object, e As EventArgs) Handles mTimer.Tick
        For Each mForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not mForm.Visible Then Continue For
            If mForm.GetType().Name = "MessageBoxForm" Then
                Dim mField As FieldInfo = mForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(mField.GetValue(mForm)))
                Dim mAnswer As DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.None)
                If mAnswer = DialogResult.None Then
                    Dim mButtons As MessageBoxButtons = CType(mForm.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(mForm), MessageBoxButtons)
                    mAnswer = If(mButtons = MessageBoxButtons.YesNo Or mButtons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
                End If
                mForm.DialogResult = mAnswer
            ElseIf mForm.Modal AndAlso DialogActions.ContainsKey(mForm.GetType().Name) Then
                Dim mAction As Action(Of Form) = DialogActions(mForm.GetType().Name)
                DialogActions.Remove(mForm.GetType().Name)
                mAction(mForm)
            End If
        Next
    End Sub
End Module
