Public Class FSplash

    ''' <summary>
    ''' Zavření formuláře.
    ''' </summary>
    Private Sub FSplash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads of form
    ''' </summary>
    Private Sub FSplash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim mTextUser As String
        Dim mDateTemp As String
        Dim mDNKName As String


        Label_InfoProgram.Text = "Copyright © 2004 - " & Format(Now, "yyyy") & vbNewLine & "Jan Novák"

        ' Development
        If System.IO.File.Exists(Application.StartupPath & "\development_yes.txt") Then
            App.Development = True
        End If


        ' Default for Application - easy access
        App.EKAdmin = mCBool(GetRegistryValue("ECAdmin", ""))
        App.PathProject = GetRegistryValue("ProjectPath", "c:\Private\Project")
        ' Admin or development mode uses the project's debug data folder. Otherwise the common
        ' application data folder is used, and a registry DataPath value can override it.
        If App.EKAdmin = True Then
            App.PathApplicationData = App.PathProject & "\elbeVio\bin\Debug\_ProgramData"
        Else
            If App.Development = True Then
                App.PathApplicationData = App.PathProject & "\elbeVio\bin\Debug\_ProgramData"
            Else
                App.PathApplicationData = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\elbeVio"
                App.PathApplicationData = GetRegistryValue("DataPath", App.PathApplicationData)
            End If
        End If


        ' Language
        If App.Language = "" Then
            App.Language = GetRegistryValue("Language", "")
            If App.Language = "" Then
                If System.IO.File.Exists(Application.StartupPath & "\Language\english.lng") Then
                    App.Language = "english"
                Else
                    App.Language = "czech"
                End If
                SetRegistryValue("Language", App.Language)
            End If
            If App.Language = "" Then App.Language = "czech"
        End If

        ' Edit Inidata
        App.EditInidata = mCBool(GetRegistryValue("EditInidata", ""))

        App.Path = Application.StartupPath

        ' These paths build on PathApplicationData, so they must follow the block above. Admin
        ' uses a fixed NK_data.dnk, and other users get the registry DBName, which defaults to
        ' data.dnk.
        If App.EKAdmin = True Then
            App.DBPath = App.PathProject & "\elbeVio\bin\Debug\NK_data.dnk"
            App.PicturesPath = App.Path & "\NK_Pictures"
        Else
            mDNKName = GetRegistryValue("DBName", "data.dnk")
            App.DBPath = App.PathApplicationData & "\Data\" & mDNKName
            App.PicturesPath = App.PathApplicationData & "\Data\Pictures"
        End If
        App.PathStartup = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup)

        Version.Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

        ' Registration
        mDateTemp = ""
        mTextUser = GetRegistryValue("UserName", "")
        If mTextUser <> "" Then
            mDateTemp = mNKDeCode(GetRegistryValue("StartDate", ""))
            ' The decoded value is read as day, month, year: its last four characters, then
            ' characters 3–4, then the first two, joined with dashes.
            mDateTemp = Microsoft.VisualBasic.Right(mDateTemp, 4) & "-" & Mid(mDateTemp, 3, 2) & "-" & Microsoft.VisualBasic.Left(mDateTemp, 2)
            If IsDate(mDateTemp) = True Then mDateTemp = DateValue(mDateTemp)
            If IsDate(mDateTemp) = True Then
                ' Days left are the start plus 30 days, minus today, and a negative result is
                ' clamped to "0". For example, a start 10 days ago gives 20 and then " (20 days)".
                mDateTemp = DateAdd(DateInterval.Day, 30, CDate(mDateTemp))
                mDateTemp = DateDiff(DateInterval.Day, Now(), CDate(mDateTemp))
                If Microsoft.VisualBasic.Left(mDateTemp, 1) = "-" Then mDateTemp = "0"
            Else
                mDateTemp = ""
            End If
            If mDateTemp <> "" Then
                ' Only "0" and "1" take the singular "day".
                If mDateTemp = "0" Or mDateTemp = "1" Then
                    mDateTemp = " (" & mDateTemp & " day)"
                Else
                    mDateTemp = " (" & mDateTemp & " days)"
                End If
            End If
        End If
        ' Exactly one of the two labels shows, depending on whether a user name is stored. The
        ' registration text is set only for the name "demo" in any letter case.
        Label_opravnenyuzivatel.Visible = (mTextUser <> "")
        Label_InfoProgram.Visible = (mTextUser = "")
        If mTextUser = "" Then
            Label_opravnenyuzivatel.Text = ""
        Else
            If LCase(mTextUser) = "demo" Then
                Label_opravnenyuzivatel.Text = "Registered by: " & UCase(mTextUser) & mDateTemp
            End If
        End If

    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.recipe-app.example")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub mTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mTimer.Tick

        Try
            ' The flag is reset before closing, and any exception raised while closing is
            ' swallowed.
            If CloseSplash = True Then
                CloseSplash = False
                mTimer.Stop()
                mTimer.Enabled = False
                Me.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
