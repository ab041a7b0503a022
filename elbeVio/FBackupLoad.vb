Imports System.IO

Public Class FBackupLoad

    Private Sub FBackupLoad_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Localization runs only while the caption still equals the designer text "_Obnova dat",
        ' so the caption here and in the designer must change together.
        If Me.Text = "_Obnova dat" Then LokalForm(Me)
    End Sub

    Private Sub FBOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBOK.Click
        Dim msg As String = ""
        Dim i As Double = 0.0
        Dim FBT1 As String
        Dim FBF1 As String = ""
        Dim FBF2 As String = ""
        Dim FBF3 As String()
        Dim FBF4 As String
        Dim FBF31 As String()
        Dim FBF32 As String = ""
        Dim FBF33 As String()

        Try
            If TextBox1.Text <> "" Then
                If IO.File.Exists(TextBox1.Text) = True Then
                    If MsgBox(Lng("SET00101") & "!" & vbNewLine & vbNewLine & Lng("SET00102") & "?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Lng("SET00099")) = MsgBoxResult.Yes Then
                        FBF1 = mFileSuck(TextBox1.Text)
                        ' This drops the last Len(FBF1) characters of the path. For example,
                        ' "C:\B\a.ecb" with FBF1 = "a.ecb" (5 characters) gives "C:\B\".
                        FBF2 = Strings.Left(TextBox1.Text, Len(TextBox1.Text) - Len(FBF1))
                        ' All three temp folders are emptied first, so files left by an earlier
                        ' restore cannot be copied in with this one.
                        Call ClearDirectory(App.PathApplicationData & "\Temp\~2")
                        Call ClearDirectory(App.PathApplicationData & "\Temp\~3")
                        Call ClearDirectory(App.PathApplicationData & "\Temp\~1")
                        ' The extension test ignores case. A ".dnk" file is used directly as the
                        ' database, and any other file is treated as an archive.
                        If LCase(Microsoft.VisualBasic.Strings.Right(FBF1, 4)) = ".dnk" Then
                            If IO.File.Exists(TextBox1.Text) = True Then
                                ' The connection is closed before the database file is
                                ' overwritten, so the file is not in use during the copy.
                                Call CloseSQLConnection()
                                IO.File.Copy(TextBox1.Text, App.DBPath, True)
                                MsgBox(Lng("DTB00029") & "." & vbNewLine & vbNewLine & Lng("SET00103") & ".", MsgBoxStyle.Information, Lng("DTB00010"))
                                ' The flag is written before Restart, so it is already in the
                                ' registry when the program starts again.
                                Call SetRegistryValue("DatabaseUpdate", "1")
                                mRestartApplication()
                            End If
                        Else

                            ' The bar uses a scale of 90. The steps below report fixed checkpoints
                            ' from 1 to 80 on it.
                            FInfo.FProgress.Maximum = 90
                            FInfo.FProgress.Value = 0
                            FInfo.Show()
                            FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("DTB00034")) & "..."
                            FInfo.Refresh()

                            Call InfoRepainted(1)
                            ' An empty result means extraction failed, and the Else branch reports
                            ' it without restoring anything.
                            FBF4 = eUnZipFile(TextBox1.Text, "\Temp\~3", True)

                            If FBF4 <> "" Then
                                Call InfoRepainted(10)
                                If IO.File.Exists(App.PathApplicationData & "\Temp\~3\register.reg") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("DTB00015")) & "..."
                                    FInfo.Refresh()
                                    FBT1 = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Temp\~3\register.reg", EncodeWin)
                                    ' Each line is read as "name=value". For example, "Lang=cs"
                                    ' calls SetRegistryValue("Lang", "cs").
                                    FBF31 = Split(FBT1, vbNewLine)
                                    For i = 0 To UBound(FBF31)

                                        FBF33 = Split(FBF31(i), "=")

                                        ' Lines with no "=" are skipped. Lines with an empty value
                                        ' are also skipped, so the current setting stays.
                                        If UBound(FBF33) > 0 Then
                                            ' Only the text between the first and second "=" is
                                            ' used. A value that contains "=" is cut at that
                                            ' point.
                                            If FBF33(1) <> "" Then
                                                Call SetRegistryValue(FBF33(0), FBF33(1))
                                            End If
                                        End If

                                    Next
                                End If

                                Call InfoRepainted(20)
                                If IO.File.Exists(App.PathApplicationData & "\Temp\~3\data.dnk") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("DTB00014")) & "..."
                                    FInfo.Refresh()

                                    If CheckBox_ExtendedLoadDatabase.Checked = True Then
                                        Call BackupRemoveDB(App.PathApplicationData & "\Temp\~3\data.dnk")
                                        ' The scale is set back to 90 after the extended path, so
                                        ' the checkpoints that follow use the common scale.
                                        FInfo.FProgress.Maximum = 90
                                    Else
                                        Call CloseSQLConnection()
                                        ' The extracted copy replaces the live database file in
                                        ' place.
                                        IO.File.Copy(App.PathApplicationData & "\Temp\~3\data.dnk", App.DBPath, True)
                                    End If
                                End If

                                Call InfoRepainted(30)

                                If IO.Directory.Exists(App.PathApplicationData & "\Temp\~3\NewRecipes") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("DTB00017")) & "..."
                                    FInfo.Refresh()
                                    ' Only files at the top level of the folder are copied, by
                                    ' name, overwriting files with the same name. The target
                                    ' folder must already exist, or Copy throws and the Catch
                                    ' block reports it.
                                    FBF3 = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~3\NewRecipes")
                                    ' For an empty folder UBound is -1 and the loop does not run.
                                    For i = 0 To UBound(FBF3)
                                        IO.File.Copy(FBF3(i), App.PathApplicationData & "\NewRecipes\" & mFileSuck(FBF3(i)), True)
                                    Next
                                End If

                                Call InfoRepainted(40)

                                If IO.Directory.Exists(App.PathApplicationData & "\Temp\~3\SendRecipes") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("DTB00018")) & "..."
                                    FInfo.Refresh()
                                    FBF3 = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~3\SendRecipes")
                                    For i = 0 To UBound(FBF3)
                                        IO.File.Copy(FBF3(i), App.PathApplicationData & "\SendRecipes\" & mFileSuck(FBF3(i)), True)
                                    Next
                                End If

                                Call InfoRepainted(50)

                                If IO.Directory.Exists(App.PathApplicationData & "\Temp\~3\Main") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("SET00067")) & "..."
                                    FInfo.Refresh()
                                    FBF3 = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~3\Main")
                                    ' Each picture folder rescales the bar to its own file count,
                                    ' so each file index i can be shown as progress.
                                    FInfo.FProgress.Maximum = mCIntPlus(UBound(FBF3))
                                    For i = 0 To UBound(FBF3)
                                        Call InfoRepainted(i)
                                        IO.File.Copy(FBF3(i), App.PathApplicationData & "\Data\Pictures\Main\" & mFileSuck(FBF3(i)), True)
                                    Next
                                End If

                                Call InfoRepainted(60)

                                If IO.Directory.Exists(App.PathApplicationData & "\Temp\~3\Ingredient") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("SET00069")) & "..."
                                    FInfo.Refresh()
                                    FBF3 = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~3\Ingredient")
                                    FInfo.FProgress.Maximum = mCIntPlus(UBound(FBF3))
                                    For i = 0 To UBound(FBF3)
                                        Call InfoRepainted(i)
                                        IO.File.Copy(FBF3(i), App.PathApplicationData & "\Data\Pictures\Ingredient\" & mFileSuck(FBF3(i)), True)
                                    Next
                                End If

                                Call InfoRepainted(70)

                                If IO.Directory.Exists(App.PathApplicationData & "\Temp\~3\Procedure") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("SET00122")) & "..."
                                    FInfo.Refresh()
                                    FBF3 = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~3\Procedure")
                                    FInfo.FProgress.Maximum = mCIntPlus(UBound(FBF3))
                                    For i = 0 To UBound(FBF3)
                                        Call InfoRepainted(i)
                                        IO.File.Copy(FBF3(i), App.PathApplicationData & "\Data\Pictures\Procedure\" & mFileSuck(FBF3(i)), True)
                                    Next
                                End If

                                Call InfoRepainted(80)

                                If IO.Directory.Exists(App.PathApplicationData & "\Temp\~3\Author") = True Then
                                    FInfo.FInfoText.Text = Lng("SET00099") & " - " & LCase(Lng("SET00068")) & "..."
                                    FInfo.Refresh()
                                    FBF3 = IO.Directory.GetFiles(App.PathApplicationData & "\Temp\~3\Author")
                                    FInfo.FProgress.Maximum = mCIntPlus(UBound(FBF3))
                                    For i = 0 To UBound(FBF3)
                                        Call InfoRepainted(i)
                                        IO.File.Copy(FBF3(i), App.PathApplicationData & "\Data\Pictures\Author\" & mFileSuck(FBF3(i)), True)
                                    Next
                                End If

                                ' The bar goes back to the scale of 90 for the final checkpoint.
                                FInfo.FProgress.Maximum = 90
                                Call InfoRepainted(80)
                                ' The progress window is hidden before the message box is shown.
                                FInfo.Hide()
                                MsgBox(Lng("DTB00029") & "." & vbNewLine & vbNewLine & Lng("SET00103") & ".", MsgBoxStyle.Information, Lng("DTB00010"))
                                Call SetRegistryValue("DatabaseUpdate", "1")
                                mRestartApplication()
                            Else
                                FInfo.Hide()
                                MsgBox(Lng("DTB00027") & "!" & vbNewLine & vbNewLine & Lng("DTB00031"), MsgBoxStyle.Critical, Lng("ERR00011"))
                            End If
                        End If
                    End If
                Else
                    MsgBox(Lng("DTB00032") & "!" & vbNewLine & Lng("DTB00031") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                End If
            Else
                MsgBox(Lng("DTB00030") & "!" & vbNewLine & Lng("DTB00031") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
            End If

        Catch ex As Exception
            ' There is no rollback. Settings and files written before the exception stay as they
            ' are.
            FInfo.Hide()
            MsgBox(Lng("DTB00033") & "!" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, Lng("ERR00011"))
        End Try
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim FBF1 As String

        OpenFileDialog.InitialDirectory = System.Environment.CurrentDirectory
        OpenFileDialog.Title = Lng("SET00099")
        ' There are two filter entries: index 1 is .ecb and index 2 is .dnk. FilterIndex = 1 below
        ' selects .ecb.
        OpenFileDialog.Filter = LCase(Lng("SET00100")) & " (*.ecb)|*.ecb|" & LCase(Lng("SET00100")) & " (*.dnk)|*.dnk"
        OpenFileDialog.InitialDirectory = App.PathApplicationData & "\Data\Backup\"
        OpenFileDialog.FileName = ""
        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FBF1 = OpenFileDialog.FileName
            If OpenFileDialog.FileName <> "" Then
                ' Only .dnk and .ecb files are accepted. Any other choice is ignored and the
                ' previous path stays.
                If LCase(Strings.Right(OpenFileDialog.FileName, 4)) = ".dnk" Or LCase(Strings.Right(OpenFileDialog.FileName, 4)) = ".ecb" Then
                    TextBox1.Text = FBF1
                End If
            End If
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' TextBox1 is read-only, so only Button1 sets it. OK is enabled only when a path is
        ' present.
        If TextBox1.Text <> "" Then
            FBOK.Enabled = True
        Else
            FBOK.Enabled = False
        End If
    End Sub

End Class
