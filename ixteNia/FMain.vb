Imports System.IO

Public Class FMain

    ''' <summary>
    ''' Sets the globals the way elbeVio's FSplash does, then checks the database.
    ''' </summary>
    Private Sub FMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' App.Path must be set before InitializeLanguage runs, because the .lng files are read
        ' from its Language subfolder.
        App.Path = Application.StartupPath
        App.EKAdmin = mCBool(GetRegistryValue("ECAdmin", ""))
        App.PathApplicationData = GetRegistryValue("DataPath", Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\elbeVio")
        ' With no DataPath or DBName in the registry this becomes
        ' CommonApplicationData\elbeVio\Data\data.dnk, and PicturesPath on the next line sits
        ' beside it under the same Data folder.
        App.DBPath = App.PathApplicationData & "\Data\" & GetRegistryValue("DBName", "data.dnk")
        App.PicturesPath = App.PathApplicationData & "\Data\Pictures"
        App.Language = GetRegistryValue("Language", "")
        ' 431 is the value IsUpdatedDatabase compares with the Settings row eDataVersion, and the
        ' value BackupRemoveDB writes back after a restore.
        App.DataVersion = 431
        InitializeLanguage("")
        Me.Text = Lng("DTB00002")
        CheckDatabase()
    End Sub

    ''' <summary>
    ''' Follows the conversion thread and closes the program when it ends.
    ''' </summary>
    Private Sub FTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FTimer.Tick
        Label2.Visible = True
        Label2.Text = ProcesStatusUpdate.mText
        ' A maximum of 0 from the status keeps the bar's current Maximum. The value is then
        ' clamped to 0..Maximum, because a ProgressBar throws when Value falls outside its range.
        If ProcesStatusUpdate.mMaxValue > 0 Then FProgress.Maximum = ProcesStatusUpdate.mMaxValue
        FProgress.Value = Math.Min(Math.Max(ProcesStatusUpdate.mValue, 0), FProgress.Maximum)
        ' The form closes only once the shared status sets mClose. The timer is stopped first so
        ' no further tick runs against a closing form.
        If ProcesStatusUpdate.mClose Then
            FTimer.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub FTimerReklam_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FTimerReklam.Tick
        RefreshBanner()
    End Sub

    ''' <summary>
    ''' Picks the backup folder, or the backup file to restore.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        If FBackupRadio.Checked Then
            Using mDialog As New FolderBrowserDialog
                mDialog.SelectedPath = FPathText.Text
                ' The trailing backslash matches the default path that mBackupRestorePrepare puts
                ' in FPathText. FStart_Click also adds one if it is missing.
                If mDialog.ShowDialog(Me) = DialogResult.OK Then FPathText.Text = mDialog.SelectedPath & "\"
            End Using
        Else
            Using mDialog As New OpenFileDialog
                mDialog.InitialDirectory = App.PathApplicationData & "\Data\Backup"
                mDialog.Filter = "*.dnk|*.dnk"
                If mDialog.ShowDialog(Me) = DialogResult.OK Then FPathText.Text = mDialog.FileName
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Backup copies the database into the chosen folder as yyyy-MM-dd-NNN.dnk, restore copies the
    ''' chosen file over the database.
    ''' </summary>
    Private Sub FStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FStart.Click
        Try
            ' The database connection is closed before the file copy, so the copy does not run
            ' against a database the program still holds open.
            CloseSQLConnection()
            If FBackupRadio.Checked Then
                Dim mFolder As String = FPathText.Text
                If Microsoft.VisualBasic.Right(mFolder, 1) <> "\" Then mFolder = mFolder & "\"
                CreateAdresar(mFolder)
                ' The name is the date plus the first free three-digit suffix. For example, when
                ' yyyy-MM-dd-001.dnk already exists in the folder, the backup becomes
                ' yyyy-MM-dd-002.dnk.
                Dim mFile As String = mFolder & Format(Now, "yyyy-MM-dd") & FindFreeFileNumber(mFolder & Format(Now, "yyyy-MM-dd"), ".dnk") & ".dnk"
                File.Copy(App.DBPath, mFile)
                MsgBox(Lng("SET00062") & ": " & mFile, MsgBoxStyle.Information, Me.Text)
            Else
                If Not File.Exists(FPathText.Text) Then
                    MsgBox(Lng("ERR00025") & ": " & FPathText.Text, MsgBoxStyle.Critical, Lng("ERR00011"))
                    Exit Sub
                End If
                ' Overwrite is True here, so the chosen backup file replaces the current database
                ' file in full.
                File.Copy(FPathText.Text, App.DBPath, True)
                MsgBox(Lng("SET00099") & ": " & FPathText.Text, MsgBoxStyle.Information, Me.Text)
            End If
            ' The form closes only after a successful copy. Any exception is logged and shown
            ' instead, and the form stays open for another try.
            Me.Close()
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            MsgBox(ex.Message, MsgBoxStyle.Critical, Lng("ERR00011"))
        End Try
    End Sub

End Class
